' The forms share one display and one message loop, so the tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the program's forms as a user does: controls found by name, buttons pressed, and the
''' modal editor or message box that a button opens answered while the button waits on it.
''' </summary>
Module Ui

    Function Ctl(Of T As Control)(form As Form, name As String) As T
        Return CType(form.Controls(name), T)
    End Function

    Sub Press(form As Form, name As String)
        Ctl(Of Button)(form, name).PerformClick()
    End Sub

    ''' <summary>Runs act on the next shown modal form that match picks; the timer returned watches for it.</summary>
    Function OnModal(match As Func(Of Form, Boolean), act As Action(Of Form)) As Timer
        Dim tmr As New Timer With {.Interval = 50}
        AddHandler tmr.Tick,
            Sub()
                Dim found As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Visible AndAlso match(f))
                If found IsNot Nothing Then
                    tmr.Stop()
                    act(found)
                End If
            End Sub
        tmr.Start()
        Return tmr
    End Function

    ''' <summary>Runs act on the editor, then closes it if act left it open, so that no test waits on it.</summary>
    Function OnEditor(act As Action(Of Form)) As Timer
        Return OnModal(Function(f) TypeOf f Is frmEditor,
                Sub(f)
                    act(f)
                    If f.Visible Then f.Close()
                End Sub)
    End Function

    ''' <summary>Answers the next message box with Yes and adds its caption to shown.</summary>
    Sub AnswerYes(shown As List(Of String))
        OnModal(Function(f) f.GetType().Name = "MessageBoxForm",
                Sub(f)
                    shown.Add(f.Text)
                    f.DialogResult = DialogResult.Yes
                End Sub)
    End Sub

    Function Entry(name As String, text As String, width As String, alignment As String, flags As String) As XElement
        Return <DataGridViewStyle>
                   <colName><%= name %></colName>
                   <colText><%= text %></colText>
                   <colWidth><%= width %></colWidth>
                   <colAlignment><%= alignment %></colAlignment>
                   <colVisible><%= flags(0) %></colVisible>
                   <colReadOnly><%= flags(1) %></colReadOnly>
                   <colResizable><%= flags(2) %></colResizable>
                   <colSortMode><%= flags(3) %></colSortMode>
               </DataGridViewStyle>
    End Function

    ''' <summary>Writes a layout file; with no entries it names a file that does not exist yet.</summary>
    Function Layout(ParamArray entries() As XElement) As String
        Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName() & ".xml")
        If entries.Length > 0 Then
            Call New XDocument(<DataGridViewStyles><%= entries %></DataGridViewStyles>).Save(path)
        End If
        Return path
    End Function

    ''' <summary>Shows the main window with a file chosen, as its file button leaves it.</summary>
    Function Viewer(path As String) As frmViewer
        Dim form As New frmViewer()
        form.Show()
        Ctl(Of Label)(form, "lblFileName").Text = path
        Return form
    End Function

    ''' <summary>Lists the chosen file with 抽出 and selects one row, as a click on it does.</summary>
    Sub ListAndSelect(form As Form, row As Integer)
        Press(form, "cmdSelect")
        Grid(form).ClearSelection()
        Grid(form).Rows(row).Selected = True
    End Sub

    Function Grid(form As Form) As DataGridView
        Return Ctl(Of DataGridView)(form, "DataGridView1")
    End Function

    Function Names(form As Form) As String()
        Return Grid(form).Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(0).Value)).ToArray()
    End Function

    Function Saved(path As String, name As String) As String()
        Dim element As XElement = XDocument.Load(path).Descendants("DataGridViewStyle").Single(Function(e) e.<colName>.Value = name)
        Return element.Elements().Select(Function(e) e.Value).ToArray()
    End Function

End Module
