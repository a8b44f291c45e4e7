''' <summary>
''' Modeless window with one button per character of the chosen character map (CharMaps). A click
''' types the character into the control that Editor.ScreenKeyboard.Focus names and gives the focus
''' back to it.
''' </summary>
Public Class frmScreenKeyboard

    ' The keyboard opens without taking the focus from the control it types into.
    Protected Overrides ReadOnly Property ShowWithoutActivation() As Boolean
        Get
            Return True
        End Get
    End Property

    Private Sub frmScreenKeyboard_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closed by its own close box, the pointer is on the keyboard's title bar: it stays closed and
        ' keeps its place. Closed by the program (around dialogs), the callers keep the state.
        If Me.Bounds.Contains(Cursor.Position) And Not Me.RectangleToScreen(Me.ClientRectangle).Contains(Cursor.Position) Then
            Editor.ScreenKeyboard.IsVisible = False
            Editor.ScreenKeyboard.Location = Me.Location
            Editor.ScreenKeyboard.IsTransparent = chkTransparency.Checked
        End If
    End Sub

    Private Sub frmScreenKeyboard_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim i As Integer

        If CharMaps Is Nothing Then Exit Sub
        For i = 0 To CharMaps.Length - 1
            cmbCharMaps.Items.Add(CharMaps(i).strMapName)
        Next i
        cmbCharMaps.SelectedIndex = 0
    End Sub

    Private Sub cmbCharMaps_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCharMaps.SelectedIndexChanged
        Dim i As Integer = cmbCharMaps.SelectedIndex
        Dim j As Integer

        pnlChars.Controls.Clear()
        If CharMaps(i).Code Is Nothing Then Exit Sub
        For j = 0 To CharMaps(i).Code.Length - 1
            CharMaps(i).Code(j).btnButton = New Button
            With CharMaps(i).Code(j).btnButton
                .Text = ChrW(CharMaps(i).Code(j).intUTFCode)
                .Size = New Size(30, 30)
                .Margin = New Padding(1)
                .TabStop = False
            End With
            ttKeys.SetToolTip(CharMaps(i).Code(j).btnButton, CharMaps(i).Code(j).strKeyCombi)
            AddHandler CharMaps(i).Code(j).btnButton.Click, AddressOf btnChar_Click
            pnlChars.Controls.Add(CharMaps(i).Code(j).btnButton)
        Next j
    End Sub

    Private Sub btnChar_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim ctlTarget As Control

        Select Case Editor.ScreenKeyboard.Focus
            Case EditorScreenKeyboardControls.frmMainrtfBoxContent : ctlTarget = frmMain.rtfboxContent
            Case EditorScreenKeyboardControls.frmMaintxtBoxTitle : ctlTarget = frmMain.txtboxTitle
            Case EditorScreenKeyboardControls.frmMainTable : ctlTarget = frmMain.Table
            Case EditorScreenKeyboardControls.frmAudioEdittxtName : ctlTarget = frmAudioEdit.txtName
            Case EditorScreenKeyboardControls.frmAudioEdittxtComment : ctlTarget = frmAudioEdit.txtComment
            Case EditorScreenKeyboardControls.frmTableEdittxtName : ctlTarget = frmTableEdit.txtName
            Case EditorScreenKeyboardControls.frmSourcestxtRefKey : ctlTarget = frmSourcesEdit.txtRefKey
            Case EditorScreenKeyboardControls.frmSourcestxtAuthor : ctlTarget = frmSourcesEdit.txtAuthor
            Case EditorScreenKeyboardControls.frmSourcestxtTitle : ctlTarget = frmSourcesEdit.txtTitle
            Case EditorScreenKeyboardControls.frmSourcestxtEdition : ctlTarget = frmSourcesEdit.txtEdition
            Case EditorScreenKeyboardControls.frmSourcestxtPublisher : ctlTarget = frmSourcesEdit.txtPublisher
            Case EditorScreenKeyboardControls.frmSourcestxtPageAddress : ctlTarget = frmSourcesEdit.txtPageAddress
            Case EditorScreenKeyboardControls.frmFilePropertiestxtFileTitle : ctlTarget = frmFileProperties.txtFileTitle
            Case EditorScreenKeyboardControls.frmFilePropertiestxtAuthor : ctlTarget = frmFileProperties.txtAuthor
            Case EditorScreenKeyboardControls.frmFilePropertiestxtDescription : ctlTarget = frmFileProperties.txtDescription
            Case EditorScreenKeyboardControls.frmTagstxtNewTag : ctlTarget = frmTags.txtNewTag
            Case EditorScreenKeyboardControls.frmCategoriestxtNewCat : ctlTarget = frmCategories.txtNewCat
            Case EditorScreenKeyboardControls.frmSearchtxtboxKeyword : ctlTarget = frmSearchDocuments.txtboxKeyword
            Case Else
                Beep()
                Exit Sub
        End Select

        ' The focus goes back to the target's window and control before typing.
        ctlTarget.FindForm.Activate()
        ctlTarget.Focus()
        If ctlTarget Is frmMain.Table Then
            ' The current cell is put in edit mode; Table_CellEndEdit stores the typed text.
            frmMain.Table.BeginEdit(False)
            ctlTarget = frmMain.Table.EditingControl
        End If
        CType(ctlTarget, TextBoxBase).SelectedText = CType(sender, Button).Text
    End Sub

    Private Sub chkTransparency_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkTransparency.CheckedChanged
        If chkTransparency.Checked Then
            Me.Opacity = 0.6
        Else
            Me.Opacity = 1.0
        End If
    End Sub

    ''' <summary>
    ''' Places the keyboard beside frmTarget: to its right, or to its left where the working area
    ''' has no room on the right.
    ''' </summary>
    Public Sub ArrangePosition(ByVal frmTarget As Form)
        Dim rectArea As Rectangle = Screen.FromControl(frmTarget).WorkingArea
        Dim intLeft As Integer = frmTarget.Right

        If intLeft + Me.Width > rectArea.Right Then intLeft = frmTarget.Left - Me.Width
        If intLeft < rectArea.Left Then intLeft = rectArea.Left
        Me.Location = New Point(intLeft, Math.Max(rectArea.Top, Math.Min(frmTarget.Top, rectArea.Bottom - Me.Height)))
    End Sub

End Class
