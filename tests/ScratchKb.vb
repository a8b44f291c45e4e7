Imports GarroNia
Public Class ScratchKb
    <Fact>
    Public Sub Kb()
        Dim f As frmMain = GarroNia.My.MyProject.Forms.frmMain
        AppInfo.Paths.CharMapDir = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "bin")
        f.App_CharMaps_Load()
        f.Show()
        f.Editor_SpecialCharsLoad()
        TestApp.WaitFor(Function() False, 1)
        Console.WriteLine("VIS " & GarroNia.My.MyProject.Forms.frmScreenKeyboard.Visible & " maps " & If(CharMaps Is Nothing, -1, CharMaps.Length) & " btns " & GarroNia.My.MyProject.Forms.frmScreenKeyboard.pnlChars.Controls.Count)
        Process.Start("import", "-window root /tmp/kb.png").WaitForExit()
        f.rtfboxContent.Text = "ab"
        f.rtfboxContent.SelectionStart = 1
        Editor.ScreenKeyboard.Focus = 0
        CharMaps(0).Code(0).btnButton.PerformClick()
        Console.WriteLine("TXT " & f.rtfboxContent.Text)
        Editor.ScreenKeyboard.IsVisible = True
        Dim k = GarroNia.My.MyProject.Forms.frmScreenKeyboard
        k.chkTransparency.Checked = True
        Console.WriteLine("OP " & k.Opacity & " LOC " & k.Location.ToString & " SZ " & k.Size.ToString)
        Process.Start("xdotool", "mousemove " & (k.Right - 8) & " " & (k.Top + 8) & " click 1").WaitForExit()
        TestApp.WaitFor(Function() False, 1)
        Console.WriteLine("AFTER vis " & k.Visible & " disposed " & k.IsDisposed & " flag " & Editor.ScreenKeyboard.IsVisible & " loc " & Editor.ScreenKeyboard.Location.ToString)
    End Sub
End Class
