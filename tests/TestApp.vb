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
        Dim frmSplashForm As frmSplash = GarroNia.My.MyProject.Forms.frmSplash
        frmSplashForm.Show()
        WaitFor(Function() Not frmSplashForm.Visible, 20)
        Return frmMainForm
    End Function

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
