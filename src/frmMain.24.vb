Partial Public Class frmMain

#Region "Export to Word"

    Private Sub mnuExportToWord_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExportToWord.Click, ExportToMicrosoftWordToolStripMenuItem.Click
        Editor_SaveCardSide(Editor.Files(Editor.CurFileIndex).CardIndex, Editor.Files(Editor.CurFileIndex).CardSide)
        Editor_ExportToWord()
    End Sub

    ''' <summary>
    ''' Opens the Word export dialog for the current file; with bolPrint the document is printed, too.
    ''' Word export and printing are not in the free edition without a running trial.
    ''' </summary>
    Public Sub Editor_ExportToWord(Optional ByVal bolPrint As Boolean = False)
        Editor_SearchWindow_Close()
        Editor_ScreenKeyboard_Close()

        Dim bolCancelled As Boolean = False
        If AppInfo.Edition = 0 And Not AppInfo.TrialRunning.Running Then
            My.Forms.frmFreeEditionLimitations.ShowDialog()
            If Not AppInfo.TrialRunning.Running Then
                bolCancelled = True
            End If
        End If

        If Not bolCancelled Then
            With frmExportToWord
                .chkPrintDocument.Visible = bolPrint
                .chkPrintDocument.Checked = bolPrint
                .ShowDialog(Me)
            End With
        End If

        Editor_ScreenKeyboard_Reshow()
    End Sub

#End Region

End Class
