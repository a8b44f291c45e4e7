Imports GarroNia

Public Class ShellTests

    <Fact>
    Public Sub ProgramStartsFromSplashToWelcomeScreen()
        ' TestApp.Start returns once the splash screen has passed and the main form is usable,
        ' with the user folder set to TestApp.UserDir.
        Dim frmMainForm As frmMain = TestApp.Start()
        Assert.True(frmMainForm.Visible)
        Assert.True(frmMainForm.Enabled)
        Assert.Equal(CInt(AppModes.Welcome), AppInfo.Mode)
        Assert.True(frmMainForm.pnlWelcome.Visible)
        Assert.Equal(TestApp.UserDir, AppInfo.Paths.UserBaseDir)
    End Sub

    <Fact>
    Public Sub LicenseCheckRefusesMadeUpKeyAndNameWithoutLastName()
        ' Each call pairs a name with a made-up key. The second call drops the last name and the
        ' third shortens the key to five digits.
        Assert.False(Register_LicenseCheck("Jonathan Miller", "123451234512345"))
        Assert.False(Register_LicenseCheck("Jonathan", "123451234512345"))
        Assert.False(Register_LicenseCheck("Jonathan Miller", "12345"))
    End Sub

    <Fact>
    Public Sub SimpleCryptRoundTripsAndRefusesDamagedText()
        ' The inputs are an empty string, a single space, a two-word name and non-ASCII letters.
        ' Each coded form must hold no null character and must decode back unchanged.
        For Each strText In {"", " ", "Jonathan Miller", "Grüße, ÄÖÜ ß €"}
            Dim strCoded As String = SimpleCrypt.Encrypt(strText, 836957235)
            Assert.DoesNotContain(vbNullChar, strCoded)
            Assert.Equal(strText, SimpleCrypt.Decrypt(strCoded, 836957235))
        Next
        ' Both Nothing and text that Encrypt never produced decode to "".
        Assert.Equal("", SimpleCrypt.Decrypt(Nothing, 836957235))
        Assert.Equal("", SimpleCrypt.Decrypt("xyz!", 836957235))
    End Sub

    ''' <summary>
    ''' Writes the trial record as Encrypt("1|" &amp; starts &amp; "|" &amp; days) under the setting
    ''' names the program uses. For example, (5, {yesterday}) stores "1|5|" followed by yesterday as
    ''' yyyyMMdd.
    ''' </summary>
    Private Sub SetTrialRecord(ByVal intStarts As Integer, ByVal datDays() As Date)
        SaveSetting("Melville", "Bartleby", "Loomis", SimpleCrypt.Encrypt("1|" & intStarts & "|" & _
            String.Join(",", datDays.Select(Function(d) d.ToString("yyyyMMdd"))), 836957235))
    End Sub

    <Fact>
    Public Sub TrialCountsStartsAndNewDayOnce()
        AppInfo.Edition = AppEditions.Free
        SetTrialRecord(5, {Today.AddDays(-1)})
        ' Each call counts one start, so 5 becomes 7. Today is added as a new day only once, so
        ' two days are used: yesterday and today.
        Trial_SetSettings(False)
        Trial_SetSettings(False)
        Assert.True(AppInfo.TrialRunning.Running)
        Assert.Equal(7, AppInfo.TrialRunning.AppStarts)
        Assert.Equal(TrialDaysMax - 2, AppInfo.TrialRunning.DaysRemaining)
        Assert.Equal(TrialAppStartsMax - 7, AppInfo.TrialRunning.StartsRemaining)
    End Sub

    <Fact>
    Public Sub TrialExpiresAndStaysExpired()
        AppInfo.Edition = AppEditions.Free
        ' The record already holds TrialDaysMax past days, so no day is left.
        SetTrialRecord(3, Enumerable.Range(1, TrialDaysMax).Select(Function(i) Today.AddDays(-i)).ToArray())
        Trial_SetSettings(False)
        Assert.True(AppInfo.TrialRunning.Expired)
        Assert.False(AppInfo.TrialRunning.Running)
        ' Even asking to start the trial does not run it once it has expired.
        Trial_SetSettings(True)
        Trial_SetSettings(False)
        Assert.True(AppInfo.TrialRunning.Expired)
        Assert.False(AppInfo.TrialRunning.Running)
    End Sub

    <Fact>
    Public Sub TrialStartsOnlyWhenAsked()
        AppInfo.Edition = AppEditions.Free
        ' An empty record means no trial has started yet. All days remain until
        ' Trial_SetSettings(True) starts the trial, which counts one start.
        SaveSetting("Melville", "Bartleby", "Loomis", "")
        Trial_SetSettings(False)
        Assert.False(AppInfo.TrialRunning.Running)
        Assert.Equal(TrialDaysMax, AppInfo.TrialRunning.DaysRemaining)
        Trial_SetSettings(True)
        Assert.True(AppInfo.TrialRunning.Running)
        Assert.Equal(TrialAppStartsMax - 1, AppInfo.TrialRunning.StartsRemaining)
    End Sub

    <Fact>
    Public Sub FileNameIsValidRefusesReservedCharacters()
        Assert.True(FileName_IsValid("My cards"))
        Assert.False(FileName_IsValid("a/b"))
        Assert.False(FileName_IsValid("a:b"))
    End Sub

    <Fact>
    Public Sub GzipHelpersRoundTrip()
        Dim strSource As String = Path.GetTempFileName()
        Dim strPacked As String = strSource & ".gz"
        File.WriteAllText(strSource, "{\rtf1 Hello}")
        ' The packed copy is written to strPacked. File_GetDecompressedFilePath returns the path
        ' of an unpacked file whose text has to match the source.
        File_GetCompressedFilePath(strSource, strPacked)
        Assert.Equal("{\rtf1 Hello}", File.ReadAllText(File_GetDecompressedFilePath(strPacked)))
    End Sub

    <Fact>
    Public Sub SettingsSavedKeepTheirDefaultsForTheNextRun()
        Dim strAppData As String = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData)
        ' Earlier user.config files of the test assembly are deleted, so the newest file found
        ' below is the one this run saves.
        For Each strOld As String In Directory.GetFiles(strAppData, "user.config", SearchOption.AllDirectories).Where(Function(f) f.Contains("GarroNia.Tests"))
            File.Delete(strOld)
        Next
        Dim mySettingsRun As New GarroNia.My.MySettings()
        ' Read as App_Start reads them, then saved as at the end of a run.
        Dim strHome As String = mySettingsRun.URLHome
        Dim intAutoSave As Integer = mySettingsRun.intAutoSaveTime
        mySettingsRun.AppInitialConfig = 1
        mySettingsRun.Save()
        Dim strFile As String = Directory.GetFiles(strAppData, "user.config", SearchOption.AllDirectories).OrderBy(Function(f) File.GetLastWriteTime(f)).Last()
        ' Maps each setting element's name attribute to its trimmed value.
        Dim xSettings = XDocument.Load(strFile).Descendants("setting").ToDictionary(Function(x) x.@name, Function(x) x.Value.Trim())
        Assert.Equal("1", xSettings("AppInitialConfig"))
        Assert.Equal(strHome, xSettings("URLHome"))
        Assert.Equal(intAutoSave.ToString, xSettings("intAutoSaveTime"))
    End Sub

End Class
