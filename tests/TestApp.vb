Imports GarroNia

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the program once per test run as My.Application does (splash form, its timer, App_Start)
''' with a user folder of its own, and hands out its main window.
''' </summary>
Public Module TestApp

    Public ReadOnly UserDir As String = Path.Combine(Path.GetTempPath(), "GarroNiaTests" & Process.GetCurrentProcess().Id)

    Public Function Start() As frmMain
        Dim frmMainForm As frmMain = GarroNia.My.MyProject.Forms.frmMain
        If frmMainForm.Visible Then
            ' Each test starts from the Welcome screen, with nothing left to save from the one before.
            For i As Integer = 0 To Editor.Files.Length - 1
                Editor.Files(i).ChangedSinceLastSaving = False
            Next
            frmMainForm.App_ModeChange(AppModes.Welcome)
            Return frmMainForm
        End If
        Directory.CreateDirectory(UserDir)
        GarroNia.My.MySettings.Default.AppUserBaseDir = UserDir
        GarroNia.My.MySettings.Default.AppInitialConfig = 1
        GarroNia.My.MySettings.Default.WelcomeShowNews = False
        AddHandler tmrWatchdog.Tick, AddressOf Watchdog_Tick
        tmrWatchdog.Start()
        Dim frmSplashForm As frmSplash = GarroNia.My.MyProject.Forms.frmSplash
        frmSplashForm.Show()
        WaitFor(Function() Not frmSplashForm.Visible, 20)
        Return frmMainForm
    End Function

    Private ReadOnly tmrWatchdog As New Timer With {.Interval = 1000}
    Private ReadOnly datModalSeen As New Dictionary(Of Form, Date)

    ''' <summary>
    ''' A modal window that no test answers within 20 seconds is cancelled, so that the run fails
    ''' instead of hanging.
    ''' </summary>
    Private Sub Watchdog_Tick(ByVal sender As Object, ByVal e As EventArgs)
        For Each frmOpen As Form In Application.OpenForms.Cast(Of Form)().ToArray()
            If frmOpen.Modal Then
                If Not datModalSeen.ContainsKey(frmOpen) Then datModalSeen(frmOpen) = Now
                If Now - datModalSeen(frmOpen) > TimeSpan.FromSeconds(20) Then
                    datModalSeen.Remove(frmOpen)
                    frmOpen.DialogResult = DialogResult.Cancel
                    frmOpen.Close()
                End If
            End If
        Next
    End Sub

    ''' <summary>Runs the message loop until the condition holds or the seconds have passed.</summary>
    Public Function WaitFor(ByVal condition As Func(Of Boolean), ByVal seconds As Double) As Boolean
        Dim datEnd As Date = Now.AddSeconds(seconds)
        Do Until condition()
            If Now > datEnd Then Return False
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        Return True
    End Function

End Module
