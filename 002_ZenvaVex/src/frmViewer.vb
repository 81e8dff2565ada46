''' <summary>
''' A form for browsing and maintaining the column-definition entries kept in an XML file, one
''' DataGridViewStyle element per entry. lblFileName holds the chosen path and is the state every
''' handler shares. While it still shows the placeholder text, loading, adding and editing only show
''' a warning. Loading reads the file into a DataTable filtered by the two text boxes and sorted by
''' name, and msub_getData copies that table into DataGridView1 by position. Deleting removes the
''' matching element and saves the file, while adding and editing go through frmEditor, and each
''' successful change reloads the grid from the file.
''' </summary>
Public Class frmViewer

#Region "自作関数"

#Region "定義ファイルの情報をDataTableに格納するファンクション[mfnc_objInitializeFileName(strFileName As String) As DataTable]"
    ''' <summary>
    ''' 定義ファイルの情報をDataTableに格納する
    ''' </summary>
    ''' <param name="strFileName">定義ファイル名</param>
    ''' <returns>格納されたDataTable</returns>
    ''' <remarks></remarks>
    Private Function mfnc_objInitializeFileName(strFileName As String) As DataTable

        ' The column order here must match the grid's column order, because msub_getData copies
        ' cell j from table column j.
        Dim objDataTable As System.Data.DataTable = New System.Data.DataTable()

        objDataTable.Columns.Add("colName")
        objDataTable.Columns.Add("colText")
        objDataTable.Columns.Add("colWidth")
        objDataTable.Columns.Add("colAlignment")
        ' The flags are typed Boolean so that the grid's check boxes get True or False, not text.
        objDataTable.Columns.Add("colVisible", GetType(Boolean))
        objDataTable.Columns.Add("colReadOnly", GetType(Boolean))
        objDataTable.Columns.Add("colResizable", GetType(Boolean))
        objDataTable.Columns.Add("colSortMode", GetType(Boolean))

        Try
            ' XDocument.Load throws if the file is missing or is not well-formed XML, and the
            ' Catch below turns that into a Nothing result.
            Dim xmlDocument As XDocument = XDocument.Load(strFileName)
            ' VB Like is used with "*" on both sides, so an empty filter box matches every entry.
            ' The characters [, ? and # typed into a filter are put in brackets, so they match themselves.
            ' Both conditions are always evaluated because this is And, not AndAlso.
            Dim objOrderBy As IOrderedEnumerable(Of XElement) = _
                From element In xmlDocument.Descendants(cstr_XmlMain) _
                    Where _
                        element.Element(cstr_colName).Value Like "*" & Me.txtName.Text.Trim.Replace("[", "[[]").Replace("?", "[?]").Replace("#", "[#]") & "*" _
                        And element.Element(cstr_colText).Value Like "*" & Me.txtText.Text.Trim.Replace("[", "[[]").Replace("?", "[?]").Replace("#", "[#]") & "*" _
                        Order By element.Element(cstr_colName).Value

            ' The query runs only here, during enumeration, so an entry lacking any of the child
            ' elements read below makes .Value throw mid-loop, and the whole result becomes
            ' Nothing rather than a partial table. For example, the name filter "a?" becomes the
            ' pattern "*a[?]*", which matches "xa?y" but not "xab".
            For Each element As XElement In objOrderBy

                Dim objRow As DataRow
                objRow = objDataTable.NewRow()

                ' Values are trimmed only for display, and the surrounding "*" in the filter makes
                ' the untrimmed comparison above give the same matches.
                objRow(0) = element.Element(cstr_colName).Value.Trim
                objRow(1) = element.Element(cstr_colText).Value.Trim
                objRow(2) = element.Element(cstr_colWidth).Value.Trim
                objRow(3) = element.Element(cstr_colAlignment).Value.Trim
                ' Each flag is False for empty, blank or "0" text and True for anything else, so "
                ' 0 " gives False and "1" gives True.
                objRow(4) = mfnc_blnChange(element.Element(cstr_colVisible).Value)
                objRow(5) = mfnc_blnChange(element.Element(cstr_colReadOnly).Value)
                objRow(6) = mfnc_blnChange(element.Element(cstr_colResizable).Value)
                objRow(7) = mfnc_blnChange(element.Element(cstr_colSortMode).Value)

                objDataTable.Rows.Add(objRow)

            Next element

        Catch ex As Exception
            ' Returning Nothing, rather than an empty table, marks a failed read, and msub_getData
            ' treats it the same as no rows.
            objDataTable = Nothing
        End Try

        Return objDataTable

    End Function
#End Region

#Region "strValueで渡された値をBooleanに変換するファンクション[mfnc_blnChange(strValue As String) As Boolean]"
    ''' <summary>
    ''' strValueで渡された値をBooleanに変換する。
    ''' </summary>
    ''' <param name="strValue">Boolean型に変換したい値</param>
    ''' <returns>変換されたBoolean型の値</returns>
    ''' <remarks></remarks>
    Private Function mfnc_blnChange(strValue As String) As Boolean

        Dim blnReturn As Boolean = False

        Try

            ' Trim runs twice, so "  0  " trims to "0" and gives False. A Nothing argument throws
            ' at Trim, and the Catch leaves the default False.
            If (strValue.Trim.Length > 0) AndAlso
                (strValue.Trim <> "0") Then
                blnReturn = True
            End If

        Catch ex As Exception
            '例外が発生した場合何もしない。
        End Try

        Return blnReturn

    End Function
#End Region

#End Region

#Region "コントロールイベント"

#Region "定義ファイル選択[cmdGuide_Click(sender As Object, e As System.EventArgs)]"
    ''' <summary>
    ''' 定義ファイル選択[cmdGuide_Click(sender As Object, e As System.EventArgs)]
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cmdGuide_Click(sender As Object, e As System.EventArgs) Handles cmdGuide.Click

        ' Using disposes the dialog when the handler ends, including on the early Exit Sub.
        Using objNewGuide As New OpenFileDialog

            With objNewGuide

                ' Turning this check off lets a path to a file that does not exist yet come back
                ' from the dialog, so the prompt below can handle it.
                .CheckFileExists = False

                .Filter = "XMLファイル(*.xml)|*.xml"
                ' This preloads "*.xml" into the name box, so the list starts out showing only XML
                ' files.
                .FileName = "*.xml"

                If (.ShowDialog() = DialogResult.OK) Then

                    Dim strFilePath As String = .FileName.Trim
                    Dim msgResult As MsgBoxResult

                    If Not System.IO.File.Exists(strFilePath) Then
                        Dim strWork As String = strFilePath + " は存在しません" + vbCrLf + "作成しますか？"
                        msgResult = MsgBox(strWork, MsgBoxStyle.Question Or MsgBoxStyle.YesNo, Me.Text)
                        ' Answering Yes only records the path. No file is written here, so the
                        ' following load fails and leaves the grid empty.
                        If (msgResult = MsgBoxResult.No) Then
                            Exit Sub
                        End If
                    End If

                    Me.lblFileName.Text = strFilePath

                    Call Me.msub_getData()

                End If

            End With

        End Using

    End Sub
#End Region

#Region "該当部品を抽出[cmdSelect_Click(sender As Object, e As System.EventArgs)]"
    ''' <summary>
    ''' 該当部品を抽出
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>条件で抽出し、データを表示する</remarks>
    Private Sub cmdSelect_Click(sender As Object, e As System.EventArgs) Handles cmdSelect.Click
        ' Filtering always rereads the whole file using the current text-box values, so edits made
        ' to the file elsewhere also show up.
        msub_getData()
    End Sub
#End Region

#Region "データの取得[msub_getData()]"
    ''' <summary>
    ''' データの取得
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub msub_getData()

        Dim i As Integer
        Dim j As Integer

        ' The grid is cleared first, so after a failed read or with no file chosen it stays empty
        ' instead of keeping stale rows.
        Me.DataGridView1.Rows.Clear()

        ' A file counts as chosen whenever the label's trimmed text differs from this exact
        ' placeholder, so any change to the placeholder must be made here too.
        If Me.lblFileName.Text.Trim <> "[←ファイル名を指定してください]" Then

            Dim dt As System.Data.DataTable = mfnc_objInitializeFileName(Me.lblFileName.Text)

            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then

                ' Rows(i) lines up with the table's row i only because the grid was emptied above
                ' and rows are appended in order.
                For i = 0 To dt.Rows.Count - 1

                    '行を追加する.
                    Me.DataGridView1.Rows.Add()

                    For j = 0 To dt.Columns.Count - 1
                        Me.DataGridView1.Rows(i).Cells(j).Value = dt.Rows(i).Item(j)
                    Next j

                Next i

            End If

        Else

            ' Reached from cmdSelect_Click and any other caller before a file has been picked.
            Call Me.msub_ErrorMessage()

        End If

    End Sub
#End Region

#Region "エラー発生時のメッセージを表示するサブルーチン[msub_ErrorMessage()]"
    ''' <summary>
    ''' エラー発生時のメッセージを表示するサブルーチン
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub msub_ErrorMessage()

        Dim strBuff As String = ""

        strBuff = "ファイル名を指定してください"

        MsgBox(strBuff, MsgBoxStyle.Exclamation, Me.Text)

    End Sub
#End Region

#Region "データの削除[mfnc_blnDelData(strColName As String) As Boolean]"
    ''' <summary>
    ''' データの削除
    ''' </summary>
    ''' <remarks></remarks>
    Private Function mfnc_blnDelData(strColName As String) As Boolean

        ' The function returns True only when a matching element was removed and the file was
        ' saved.
        Dim blnResult As Boolean = False

        Try

            Dim xmlDocument As XDocument = XDocument.Load(Me.lblFileName.Text)

            Dim objExec As IEnumerable(Of XElement) = _
            From element In xmlDocument.Descendants(cstr_XmlMain) _
                Where _
                    element.Element(cstr_colName).Value = strColName.Trim

            ' Count enumerates the query once, and ElementAtOrDefault runs it again. Only the
            ' first element with that name is removed, so any duplicates stay in the file.
            If objExec.Count > 0 Then

                ' Remove detaches the element from the loaded document, and Save then overwrites
                ' the file at the trimmed path.
                objExec.ElementAtOrDefault(0).Remove()
                xmlDocument.Save(Me.lblFileName.Text.Trim)

                blnResult = True

            End If

        Catch ex As Exception

            Dim strBuff As String = ""
            strBuff = Me.txtName.Text.Trim & " の削除に失敗しました。"
            MsgBox(strBuff, MsgBoxStyle.Critical, Me.Text)

        End Try

        ' False comes back both after an exception, which has already shown a message, and when no
        ' element matched, which shows nothing.
        Return blnResult


    End Function
#End Region

#End Region

#Region "表示データの削除ボタン押下時に実行[cmdDelete_Click(sender As Object, e As System.EventArgs)]"
    ''' <summary>
    ''' 表示データの削除ボタン押下時に実行
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cmdDelete_Click(sender As Object, e As System.EventArgs) Handles cmdDelete.Click

        ' Only the first selected row is used. Cell 0 holds colName, because the grid is filled in
        ' the DataTable's column order.
        If Me.DataGridView1.SelectedRows.Count > 0 Then

            Dim strBuff As String = ""
            Dim strColName As String = Me.DataGridView1.SelectedRows.Item(0).Cells(0).Value.ToString.Trim
            strBuff = Me.DataGridView1.SelectedRows.Item(0).Cells(0).Value.ToString.Trim & " を削除します。" + vbCrLf + "よろしいですか？"
            If MsgBox(strBuff, MsgBoxStyle.Question Or MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.Yes Then

                ' On failure the grid is not reloaded and keeps showing the row.
                If Not Me.mfnc_blnDelData(strColName) Then
                    Exit Sub
                End If

                Call Me.msub_getData()

            End If

        End If

    End Sub
#End Region

#Region "新規に入力[cmdAdd_Click(sender As System.Object, e As System.EventArgs)]"
    ''' <summary>
    ''' 新規に入力
    ''' </summary>
    ''' <param name="sender">イベント発生元[cmdAdd]</param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cmdAdd_Click(sender As System.Object, e As System.EventArgs) Handles cmdAdd.Click

        If Me.lblFileName.Text.Trim <> "[←ファイル名を指定してください]" Then

            ' Nothing is passed in place of a row because no existing entry is being edited. Using
            ' disposes the editor form after the modal dialog closes.
            Using objEditor As New frmEditor(Me.lblFileName.Text, Nothing)

                ' The grid is reloaded only on OK, so a cancelled editor leaves the display
                ' unchanged.
                If objEditor.ShowDialog = Windows.Forms.DialogResult.OK Then

                    '編集したデータを更新後データを取得し直す.
                    Call Me.msub_getData()

                End If

            End Using

        Else

            Call Me.msub_ErrorMessage()

        End If

    End Sub
#End Region

#Region "フォームクローズ[cmdQuit_Click(sender As System.Object, e As System.EventArgs)]"
    ''' <summary>
    ''' フォームクローズ
    ''' </summary>
    ''' <param name="sender">イベント発生元[cmdQuit]</param>
    ''' <param name="e"></param>
    ''' <remarks>フォームを終了する</remarks>
    Private Sub cmdQuit_Click(sender As System.Object, e As System.EventArgs) Handles cmdQuit.Click
        Me.Close()
    End Sub
#End Region

#Region "選択データの編集[cmdEdit_Click(sender As System.Object, e As System.EventArgs)]"
    ''' <summary>
    ''' 選択データの編集
    ''' </summary>
    ''' <param name="sender">イベント発生元[cmdEdit]</param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cmdEdit_Click(sender As System.Object, e As System.EventArgs) Handles cmdEdit.Click

        If Me.lblFileName.Text.Trim <> "[←ファイル名を指定してください]" Then

            ' With a file chosen but no row selected, the click does nothing and shows no message.
            If Me.DataGridView1.SelectedRows.Count > 0 Then

                ' The selected DataGridViewRow itself is passed, holding the trimmed values loaded
                ' by msub_getData.
                Using objEditor As New frmEditor(Me.lblFileName.Text, Me.DataGridView1.SelectedRows.Item(0))

                    If objEditor.ShowDialog = Windows.Forms.DialogResult.OK Then

                        '編集したデータを更新後データを取得し直す.
                        Call Me.msub_getData()

                    End If

                End Using

            End If

        Else

            Call Me.msub_ErrorMessage()

        End If

    End Sub
#End Region

#Region "定数"
    ''' <summary>
    ''' メイン対象ノード
    ''' </summary>
    Const cstr_XmlMain As String = "DataGridViewStyle"
    ''' <summary>
    ''' カラム名ノード
    ''' </summary>
    Const cstr_colName As String = "colName"
    ''' <summary>
    ''' 表示名ノード
    ''' </summary>
    Const cstr_colText As String = "colText"
    ''' <summary>
    ''' 幅ノード
    ''' </summary>
    Const cstr_colWidth As String = "colWidth"
    ''' <summary>
    ''' 表示位置ノード
    ''' </summary>
    Const cstr_colAlignment As String = "colAlignment"
    ''' <summary>
    ''' 可視ノード
    ''' </summary>
    Const cstr_colVisible As String = "colVisible"
    ''' <summary>
    ''' 編集ノード
    ''' </summary>
    Const cstr_colReadOnly As String = "colReadOnly"
    ''' <summary>
    ''' 幅変更ノード
    ''' </summary>
    Const cstr_colResizable As String = "colResizable"
    ''' <summary>
    ''' ソートノード
    ''' </summary>
    Const cstr_colSortMode As String = "colSortMode"
#End Region

End Class
