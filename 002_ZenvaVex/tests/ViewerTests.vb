''' <summary>
''' Tests the viewer's extract, delete and no-file paths against layout files built with Layout and
''' Entry. The tests check the listed rows and, for delete, the file.
''' </summary>
Public Class ViewerTests

    <Fact>
    Public Sub ExtractListsEntriesSortedByNameWithFlagsAsCheckBoxesAndFiltersNarrowIt()
        ' The entries are written out of name order. colA's flags include a blank and an x, to
        ' show how characters other than 0 and 1 are displayed.
        Dim path As String = Layout(Entry("colC", "Price", "90", "MiddleRight", "1100"),
                                    Entry("colA", "Code", "60", "TopLeft", "0 1x"),
                                    Entry("colB", "Name", "150", "NotSet", "1111"))
        Dim form As frmViewer = Viewer(path)

        Press(form, "cmdSelect")
        ' Extract lists the rows sorted by name. In colA's row, the flags 0 and blank show
        ' unchecked, and 1 and x show checked.
        Assert.Equal({"colA", "colB", "colC"}, Names(form))
        ' The flags are shown as check boxes, checked where the flag is true.
        Assert.Equal(New Object() {"colA", "Code", "60", "TopLeft", False, False, True, True},
                     Grid(form).Rows(0).Cells.Cast(Of DataGridViewCell).Select(Function(c) c.FormattedValue).ToArray())

        ' Both filters apply together: only colC has a name containing col and a text containing
        ' ce.
        Ctl(Of TextBox)(form, "txtName").Text = "col"
        Ctl(Of TextBox)(form, "txtText").Text = "ce"
        Press(form, "cmdSelect")
        Assert.Equal({"colC"}, Names(form))

        Ctl(Of TextBox)(form, "txtName").Text = "B"
        ' An empty text filter places no limit, so only the name filter B narrows the list.
        Ctl(Of TextBox)(form, "txtText").Text = ""
        Press(form, "cmdSelect")
        Assert.Equal({"colB"}, Names(form))
        form.Close()
    End Sub

    <Fact>
    Public Sub DeleteRemovesTheSelectedEntryFromFileAndList()
        Dim path As String = Layout(Entry("colA", "Code", "60", "TopLeft", "1111"),
                                    Entry("colB", "Name", "150", "NotSet", "1111"))
        Dim form As frmViewer = Viewer(path)
        ' With rows listed but none selected, delete asks nothing and removes nothing.
        Press(form, "cmdSelect")
        Grid(form).ClearSelection()
        ' No AnswerYes is pending here, so any message box from this press would block the test.
        Press(form, "cmdDelete")
        ListAndSelect(form, 1)

        Dim shown As New List(Of String)
        AnswerYes(shown)
        Press(form, "cmdDelete")

        ' Exactly one confirmation is shown before colB leaves both the list and the file.
        Assert.Single(shown)
        Assert.Equal({"colA"}, Names(form))
        Assert.Equal({"colA"}, XDocument.Load(path).Descendants("colName").Select(Function(e) e.Value))
        form.Close()
    End Sub

    <Fact>
    Public Sub WithoutAFileExtractAndNewEntryOnlyAskForOne()
        ' The form's file label is never set, so no file is chosen.
        Dim form As New frmViewer()
        form.Show()
        Dim shown As New List(Of String)
        Dim editorOpened As Boolean = False

        AnswerYes(shown)
        Press(form, "cmdSelect")
        ' The editor watch records whether add opens the editor at all.
        Dim watch As Timer = OnEditor(Sub(editor) editorOpened = True)
        AnswerYes(shown)
        Press(form, "cmdAdd")
        ' The watch is stopped so that its timer cannot act on an editor shown in a later test.
        watch.Stop()

        ' Each of the two buttons shows one message box.
        Assert.Equal(2, shown.Count)
        Assert.False(editorOpened)
        form.Close()
    End Sub

End Class
