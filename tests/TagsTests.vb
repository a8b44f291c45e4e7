Imports GarroNia

''' <summary>Issue 5: references, tags, categories and the card manager.</summary>
Public Class TagsTests

    ''' <summary>Acts on the next shown dialog of type T from a timer (modal dialogs block the test).</summary>
    Private Shared Sub OnDialog(Of T As Form)(ByVal act As Action(Of T))
        ' Must be called before the step that opens the dialog, because that step blocks until the
        ' dialog closes; the timer keeps ticking inside the dialog's message loop and polls every
        ' 100 ms.
        Dim tmr As New Timer With {.Interval = 100}
        AddHandler tmr.Tick, Sub()
                                 ' Only a visible instance counts, so a hidden form of type T is
                                 ' never acted on.
                                 Dim frmDialog As T = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(f) f.Visible)
                                 If frmDialog Is Nothing Then Exit Sub
                                 ' The timer is stopped before act runs, so act runs once even if
                                 ' it lets messages through while closing the dialog.
                                 tmr.Stop()
                                 act(frmDialog)
                             End Sub
        tmr.Start()
    End Sub

    Private Shared Sub RaiseClick(ByVal ctl As Control)
        ' Calls the protected OnClick by reflection, which raises Click on controls such as a
        ' ListView that offer no PerformClick.
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(ctl, {EventArgs.Empty})
    End Sub

    Private Shared Function StartEditor() As frmMain
        Dim frm As frmMain = TestApp.Start()
        frm.App_ModeChange(AppModes.Editor)
        Return frm
    End Function

    Private Shared Sub BackToWelcome(ByVal frm As frmMain)
        ' Every file's changed flag is cleared so the switch to the Welcome screen finds nothing
        ' left to save.
        For i As Integer = 0 To Editor.Files.Length - 1
            Editor.Files(i).ChangedSinceLastSaving = False
        Next
        frm.App_ModeChange(AppModes.Welcome)
    End Sub

    <Fact>
    Public Sub ReferenceIsAddedEditedAndRemovedOnCardSide()
        Dim frm As frmMain = StartEditor()
        Dim intFile As Integer = Editor.CurFileIndex
        ' The expected date text uses the current culture's short date form, so the expected line
        ' follows the machine's culture.
        Dim strDate As String = New Date(2001, 2, 3).ToShortDateString
        Try
            ' The handler is set up before the toolbar click, since that click blocks while the
            ' dialog is open.
            OnDialog(Of frmSourcesEdit)(Sub(d)
                                            d.txtRefKey.Text = "Mil01"
                                            d.txtAuthor.Text = "Miller"
                                            d.txtTitle.Text = "Cards"
                                            d.dtpDate.Value = New Date(2001, 2, 3)
                                            d.OK_Button.PerformClick()
                                        End Sub)
            frm.tsbtnAddReference.PerformClick()
            ' The reference is one semicolon-separated line: key, author, title, an empty field,
            ' the date, and two more empty fields.
            Dim strRef As String = "Mil01;Miller;Cards;;" & strDate & ";;"
            Assert.Equal({strRef}, Editor.Files(intFile).Cards(0).ReferencesFront)
            Assert.Equal({strRef}, Editor.Files(intFile).ReferencesAll)
            Assert.Equal("Miller", frm.lvSources.Items(0).SubItems(1).Text)
            Assert.True(Editor.Files(intFile).ChangedSinceLastSaving)

            ' Selecting the row and raising Click on the list comes before Edit, which then acts
            ' on this reference.
            frm.lvSources.Items(0).Selected = True
            RaiseClick(frm.lvSources)
            OnDialog(Of frmSourcesEdit)(Sub(d)
                                            Assert.Equal("Miller", d.txtAuthor.Text)
                                            d.txtTitle.Text = "More cards"
                                            d.OK_Button.PerformClick()
                                        End Sub)
            frm.tsbtnEditReference.PerformClick()
            strRef = "Mil01;Miller;More cards;;" & strDate & ";;"
            Assert.Equal({strRef}, Editor.Files(intFile).Cards(0).ReferencesFront)
            ' Same RefKey: the file's list holds the edited line once.
            Assert.Equal({strRef}, Editor.Files(intFile).ReferencesAll)

            frm.lvSources.Items(0).Selected = True
            RaiseClick(frm.lvSources)
            frm.tsbtnRemoveReference.PerformClick()
            ' With its only reference gone, the card's front list is Nothing rather than empty.
            Assert.Null(Editor.Files(intFile).Cards(0).ReferencesFront)
            Assert.Equal(0, frm.lvSources.Items.Count)
        Finally
            ' Runs even when an assert fails, so the next test does not start in editor mode with
            ' unsaved changes.
            BackToWelcome(frm)
        End Try
    End Sub

    <Fact>
    Public Sub TagAddedInTagsDialogIsOnCardAndCountedInFile()
        Dim frm As frmMain = StartEditor()
        Dim intFile As Integer = Editor.CurFileIndex
        Try
            ' Adds a second card at index 1, so the loop below can tag cards 0 and 1.
            frm.Editor_AddNewCard(1)
            frm.tbcCardTabs.SelectedIndex = CardPropertiesTabIndex.CLASSIFICATION
            For Each intCard As Integer In {0, 1}
                frm.Editor_ViewCard(intCard, 0)
                ' The second time the tag exists already (other case): it is only ticked for this card.
                OnDialog(Of frmTags)(Sub(d)
                                         ' "verbs " differs from "Verbs" only in case and a
                                         ' trailing space; the asserts below show it is matched to
                                         ' the existing tag rather than added.
                                         d.txtNewTag.Text = If(intCard = 0, "Verbs", "verbs ")
                                         d.cmdAdd.PerformClick()
                                         d.cmdClose.PerformClick()
                                     End Sub)
                RaiseClick(frm.btnTagsEdit)
                Assert.Equal({"Verbs"}, Editor.Files(intFile).Cards(intCard).Tags)
                Assert.True(frm.lvTags.Items(0).Checked)
            Next
            Assert.Equal(1, Editor.Files(intFile).TagsAll.Length)
            ' One tag on two cards gives TagsAll a single entry whose Count is 2.
            Assert.Equal(2, Editor.Files(intFile).TagsAll(0).Count)

            ' Unticking in the Properties tab takes it off the card and lowers the count.
            frm.lvTags.Items(0).Checked = False
            ' Card 1 was viewed last, so the untick applies to it; its Tags end as an empty array,
            ' not Nothing, since Assert.Empty needs a collection.
            Assert.Empty(Editor.Files(intFile).Cards(1).Tags)
            Assert.Equal(1, Editor.Files(intFile).TagsAll(0).Count)
        Finally
            BackToWelcome(frm)
        End Try
    End Sub

    <Fact>
    Public Sub CardManagerCopiesCardsWithTagsAndReferences()
        Dim frm As frmMain = StartEditor()
        Try
            frm.Editor_AddNewCard(1)
            ' The tag is added to the file's list and then to card 1 directly, without the
            ' dialogs.
            frm.Editor_TagsFileList_AddItem(0, "Verbs")
            frm.Editor_TagsCardList_AddItem(0, 1, "Verbs")
            Editor.Files(0).Cards(1).ReferencesBack = {"Mil01;Miller;Cards;;;;"}
            Editor.Files(0).Cards(1).Category = "Grammar"
            ' The new file becomes current at index 1 and serves as the copy target.
            frm.Editor_CreateAndShowNewFile()
            Assert.Equal(1, Editor.CurFileIndex)
            ' Card 1's front body file is missing, and the first copy's front body file is there already.
            Dim strBody As String = Editor.Files(0).Cards(1).BodyFrontRTFFile
            File.Delete(strBody)
            ' The name is the target's base path, the prefix count plus one in hex, and
            ' "_bodyfront.rtf"; with a count of 9 it ends in "A_bodyfront.rtf".
            Dim strOldCopy As String = Editor.Files(1).FileBasePath & Hex(Editor.Files(1).TempFilePrefixCount + 1) & "_bodyfront.rtf"
            File.WriteAllText(strOldCopy, "old")

            ' File 0 is made current again before the manager opens, with file 1 picked as target
            ' in the dialog.
            Editor.CurFileIndex = 0
            OnDialog(Of frmManager)(Sub(d)
                                        d.tscmbTargetFiles.SelectedIndex = 1
                                        d.lvCardsSource.Items(0).Checked = True
                                        d.lvCardsSource.Items(1).Checked = True
                                        d.tsbtnCopyDown.PerformClick()
                                        d.cmdOK.PerformClick()
                                    End Sub)
            ' ShowDialog blocks until cmdOK closes the manager; the OnDialog timer checks the rows
            ' and copies meanwhile.
            GarroNia.My.MyProject.Forms.frmManager.ShowDialog(frm)

            With Editor.Files(1)
                ' Two copies plus the new file's own card make three; the copies are at indexes 1
                ' and 2.
                Assert.Equal(3, .Cards.Length)
                Assert.Equal({"Verbs"}, .Cards(2).Tags)
                Assert.Equal("Verbs", .TagsAll(0).Name)
                Assert.Equal(1, .TagsAll(0).Count)
                Assert.Equal({"Mil01;Miller;Cards;;;;"}, .ReferencesAll)
                Assert.Equal({"Mil01;Miller;Cards;;;;"}, .Cards(2).ReferencesBack)
                Assert.Contains("Grammar", .Categories)
                ' Copied sides without media keep Nothing, which the readers expect.
                Assert.Null(.Cards(1).FrontImageList)
                Assert.Null(.Cards(2).BackTableList)
                Assert.True(.ChangedSinceLastSaving)
                ' The copy of card 0 replaced the "old" text in the file already at that name.
                Assert.Equal(File.ReadAllBytes(Editor.Files(0).Cards(0).BodyFrontRTFFile), File.ReadAllBytes(strOldCopy))
                ' Card 1's missing body gives its copy an empty body file.
                Assert.Equal(0, New FileInfo(.Cards(2).BodyFrontRTFFile).Length)
            End With
            ' Card 1's body file is written back, empty, since it was deleted above.
            File.WriteAllBytes(strBody, New Byte() {})

            ' Sorted by title, the checked rows "a" and "b" are cards 2 and 0; "d" and "c" stay.
            frm.Editor_AddNewCard(2)
            frm.Editor_AddNewCard(3)
            For i As Integer = 0 To 3
                Editor.Files(0).Cards(i).Title = {"b", "d", "a", "c"}(i)
            Next
            Dim tmrConfirm As Timer = CardsTests.AnswerMessages(DialogResult.OK, New Integer(0) {})
            OnDialog(Of frmManager)(Sub(d)
                                        ' Raises the protected OnColumnClick for column 1 by
                                        ' reflection, as a click on that header does, so the list
                                        ' is sorted before rows are checked.
                                        GetType(ListView).GetMethod("OnColumnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(d.lvCardsSource, {New ColumnClickEventArgs(1)})
                                        d.lvCardsSource.Items(0).Checked = True
                                        d.lvCardsSource.Items(1).Checked = True
                                        d.tsbtnDelete.PerformClick()
                                        d.cmdOK.PerformClick()
                                    End Sub)
            GarroNia.My.MyProject.Forms.frmManager.ShowDialog(frm)
            tmrConfirm.Dispose()
            ' The cards left keep the file's own order, d before c, not the sorted order of the
            ' list.
            Assert.Equal({"d", "c"}, Editor.Files(0).Cards.Select(Function(c) c.Title))
        Finally
            BackToWelcome(frm)
        End Try
    End Sub

    <Fact>
    Public Sub CategoryAddedInCategoriesDialogIsListedForTheCard()
        Dim frm As frmMain = StartEditor()
        Dim intFile As Integer = Editor.CurFileIndex
        Try
            frm.tbcCardTabs.SelectedIndex = CardPropertiesTabIndex.CLASSIFICATION
            OnDialog(Of frmCategories)(Sub(d)
                                           ' " Grammar " is stored trimmed, and "grammar" then
                                           ' adds no second entry, as the list {"", "Grammar"}
                                           ' below shows.
                                           d.txtNewCat.Text = " Grammar "
                                           d.cmdAdd.PerformClick()
                                           d.txtNewCat.Text = "grammar"
                                           d.cmdAdd.PerformClick()
                                           d.cmdClose.PerformClick()
                                       End Sub)
            RaiseClick(frm.btnCategoriesEdit)
            Assert.Equal({"", "Grammar"}, Editor.Files(intFile).Categories)
            Assert.Contains("Grammar", frm.cmbCategories.Items.Cast(Of String))
            ' Adding a category does not give it to the card: the box still shows the no-category
            ' text.
            Assert.Equal(GarroNia.My.Resources.MessageStrings.App_General_NoCategory, frm.cmbCategories.Text)
            Assert.True(Editor.Files(intFile).ChangedSinceLastSaving)
        Finally
            BackToWelcome(frm)
        End Try
    End Sub

End Class
