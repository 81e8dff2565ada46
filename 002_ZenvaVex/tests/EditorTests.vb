''' <summary>
''' Tests the entry editor that the viewer's add and edit buttons open: the tests fill its fields,
''' press its buttons, then read back the XML layout file, the viewer's list and, last, a
''' cctDataGridView set up from that file. Each test registers an OnEditor or AnswerYes callback
''' before pressing the button that opens the modal form, because the press does not return until
''' that form closes.
''' </summary>
Public Class EditorTests

    <Fact>
    Public Sub NewEntryCreatesTheFileThenAppendsAndTheListReloads()
        ' Layout with no entries returns a path whose file does not exist yet, so the first
        ' accepted entry must create it.
        Dim path As String = Layout()
        Dim form As frmViewer = Viewer(path)
        Dim widthShown As String = Nothing

        ' colB is added before colA so that the file's order, which follows insertion, can be told
        ' apart from the list's order, which is sorted by name.
        For Each name As String In {"colB", "colA"}
            OnEditor(Sub(editor)
                         widthShown = Ctl(Of TextBox)(editor, "txtWidth").Text
                         Ctl(Of TextBox)(editor, "txtName").Text = name
                         Ctl(Of TextBox)(editor, "txtText").Text = "Text of " & name
                         Ctl(Of CheckBox)(editor, "chkReadOnly").Checked = False
                         Press(editor, "cmdEntry")
                     End Sub)
            Press(form, "cmdAdd")
            ' Each freshly opened editor is expected to offer a width of 100.
            Assert.Equal("100", widthShown)
        Next

        Assert.Equal({"colB", "colA"}, XDocument.Load(path).Descendants("colName").Select(Function(e) e.Value))
        ' The fields are in element order: name, text, width, alignment, then the visible,
        ' read-only, resizable and sort mode flags. Left untouched, the alignment gives NotSet and
        ' the flags give 1, 0, 1, 1.
        Assert.Equal({"colB", "Text of colB", "100", "NotSet", "1", "0", "1", "1"}, Saved(path, "colB"))
        Assert.Equal({"colA", "colB"}, Names(form))
        form.Close()
    End Sub

    <Fact>
    Public Sub EditOnAnExistingNameRewritesThatEntry()
        Dim path As String = Layout(Entry("colA", "Code", "60", "MiddleRight", "1111"),
                                    Entry("colB", "Name", "150", "TopLeft", "1010"))
        Dim form As frmViewer = Viewer(path)
        ' Row 1 is colB, because the list is sorted by name.
        ListAndSelect(form, 1)
        Dim opened As New List(Of Object)
        Dim shown As New List(Of String)

        OnEditor(Sub(editor)
                     opened.AddRange({Ctl(Of TextBox)(editor, "txtWidth").Text, Ctl(Of RadioButton)(editor, "optTopLeft").Checked,
                                      Ctl(Of CheckBox)(editor, "chkReadOnly").Checked, Ctl(Of CheckBox)(editor, "chkSortMode").Checked})
                     Ctl(Of TextBox)(editor, "txtText").Text = "Full name"
                     Ctl(Of TextBox)(editor, "txtWidth").Text = "80"
                     Ctl(Of RadioButton)(editor, "optBottomCenter").Checked = True
                     Ctl(Of CheckBox)(editor, "chkVisible").Checked = False
                     ' One message box is expected when saving over an existing name, and it is
                     ' answered Yes.
                     AnswerYes(shown)
                     Press(editor, "cmdEntry")
                 End Sub)
        Press(form, "cmdEdit")

        ' The editor opens with colB's stored values. Its flags 1010 leave read-only and sort mode
        ' unchecked.
        Assert.Equal(New Object() {"150", True, False, False}, opened)
        Assert.Single(shown)
        ' Unchecking visible turns that flag from 1 to 0, while colA's entry stays exactly as
        ' written.
        Assert.Equal({"colB", "Full name", "80", "BottomCenter", "0", "0", "1", "0"}, Saved(path, "colB"))
        Assert.Equal({"colA", "Code", "60", "MiddleRight", "1", "1", "1", "1"}, Saved(path, "colA"))
        ' The list is reloaded after the edit, so the new text shows in the second column of
        ' colB's row.
        Assert.Equal("Full name", Grid(form).Rows(1).Cells(1).Value)
        form.Close()
    End Sub

    <Fact>
    Public Sub EntryRefusesAnEmptyNameOrTextOrAZeroWidthAndWritesNothing()
        Dim path As String = Layout()
        Dim form As frmViewer = Viewer(path)
        Dim stillOpen As New List(Of Boolean)

        OnEditor(Sub(editor)
                     ' A blank name, a text of only a space, and a width of 0 are each expected to
                     ' be refused.
                     For Each values As String() In {({"", "Code", "60"}), ({"colA", " ", "60"}), ({"colA", "Code", "0"})}
                         Ctl(Of TextBox)(editor, "txtName").Text = values(0)
                         Ctl(Of TextBox)(editor, "txtText").Text = values(1)
                         Ctl(Of TextBox)(editor, "txtWidth").Text = values(2)
                         Press(editor, "cmdEntry")
                         ' A refused entry leaves the editor open, which Visible records after
                         ' every press.
                         stillOpen.Add(editor.Visible)
                     Next
                     Press(editor, "cmdCancel")
                 End Sub)
        Press(form, "cmdAdd")

        Assert.Equal({True, True, True}, stillOpen)
        ' No entry was accepted, so the file that Layout named is never created.
        Assert.False(IO.File.Exists(path))
        form.Close()
    End Sub

    <Fact>
    Public Sub FileWrittenByTheEditorGivesCctDataGridViewItsSettings()
        Dim path As String = Layout()
        Dim form As frmViewer = Viewer(path)
        OnEditor(Sub(editor)
                     Ctl(Of TextBox)(editor, "txtName").Text = "colA"
                     Ctl(Of TextBox)(editor, "txtText").Text = "Code"
                     Ctl(Of TextBox)(editor, "txtWidth").Text = "80"
                     Ctl(Of RadioButton)(editor, "optTopLeft").Checked = True
                     Ctl(Of CheckBox)(editor, "chkReadOnly").Checked = False
                     Ctl(Of CheckBox)(editor, "chkResizable").Checked = False
                     Press(editor, "cmdEntry")
                 End Sub)
        Press(form, "cmdAdd")
        form.Close()

        ' The viewer is already closed, so the grid's settings can only come from the file the
        ' editor wrote.
        Dim grid As New ZenvaVex.CustomControl.cctDataGridView()
        grid.Columns.Add("colA", "colA")
        ' Setting the file name applies the saved settings to the column whose name matches an
        ' entry.
        grid.InitializeFileName = path
        Dim column As DataGridViewColumn = grid.Columns(0)
        ' The width string 80 becomes the integer 80, and resizable 0 becomes TriState False. The
        ' untouched sort mode flag 1 becomes Automatic.
        Assert.Equal(New Object() {"Code", 80, DataGridViewContentAlignment.TopLeft, True, False, DataGridViewTriState.False, DataGridViewColumnSortMode.Automatic},
                     New Object() {column.HeaderText, column.Width, column.DefaultCellStyle.Alignment, column.Visible, column.ReadOnly, column.Resizable, column.SortMode})
    End Sub

End Class
