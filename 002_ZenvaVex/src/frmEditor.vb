' Edits one column-style definition, kept as a DataGridViewStyle element in an XML file, through a
' dialog that either opens empty for a new entry or is prefilled from a grid row. Pressing the
' entry button validates the inputs and then writes them to the file. A name that is already in
' the file updates that element after the user confirms. A new name is appended, and the file is
' created first when it is missing. The dialog closes with OK only when that write succeeds, so
' the caller can reload its grid on that result.
Imports System.Xml
Imports System.Xml.Linq
Public Class frmEditor
    ''' <summary>
    ''' Path of the XML file that every lookup and save loads and rewrites in full. It is set once
    ''' in the constructor.
    ''' </summary>
    Private m_strFileName As String = ""

    Friend Sub New(ByVal strFileName As String, Optional ByVal objRow As DataGridViewRow = Nothing)

        ' この呼び出しはデザイナーで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        m_strFileName = strFileName

        ' Grid cells are read by position, so the row's columns must come in the order name, text,
        ' width, alignment, visible, read-only, resizable and sort mode.
        If objRow IsNot Nothing Then
            '  編集モード
            txtName.Text = objRow.Cells(0).Value.ToString.Trim
            txtText.Text = objRow.Cells(1).Value.ToString.Trim
            txtWidth.Text = objRow.Cells(2).Value.ToString.Trim

            ' These strings must match the ones mfnc_strAlignment writes. An
            ' unmatched value leaves the designer default, optNotSet, checked.
            Select Case objRow.Cells(3).Value.ToString.Trim
                Case "NotSet"
                    optNotSet.Checked = True
                Case "TopLeft"
                    optTopLeft.Checked = True
                Case "TopCenter"
                    optTopCenter.Checked = True
                Case "TopRight"
                    optTopRight.Checked = True

                Case "MiddleLeft"
                    optMiddleLeft.Checked = True
                Case "MiddleCenter"
                    optMiddleCenter.Checked = True
                Case "MiddleRight"
                    optMiddleRight.Checked = True

                Case "BottomLeft"
                    optBottomLeft.Checked = True
                Case "BottomCenter"
                    optBottomCenter.Checked = True
                Case "BottomRight"
                    optBottomRight.Checked = True
            End Select

            chkVisible.Checked = CBool(objRow.Cells(4).Value)
            chkReadOnly.Checked = CBool(objRow.Cells(5).Value)
            chkResizable.Checked = CBool(objRow.Cells(6).Value)
            chkSortMode.Checked = CBool(objRow.Cells(7).Value)

        Else
            ' A new entry starts with a width of 100, so it passes the width check unless the user
            ' changes it.
            txtWidth.Value = "100"

        End If
    End Sub

    ''' <summary>
    ''' The checks run in order and are short-circuited. Invalid input, a declined overwrite or a
    ''' failed write all leave the dialog open with no message.
    ''' </summary>
    Private Sub cmdEntry_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles cmdEntry.Click
        If Me.mfnc_blnEntryCheck = True Then
            If Me.mfnc_blnSetValue = True Then
                Me.DialogResult = DialogResult.OK
                Me.Close()
            End If
        End If
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdCancel.Click
        ' Cancel returns No rather than Cancel, so callers only need to test for OK.
        Me.DialogResult = Windows.Forms.DialogResult.No
        Me.Close()
    End Sub

    '****************************************************************
    '  処 理 概 要：入力値チェック
    '  戻        値：True  : OK
    '            ：False : NG
    '****************************************************************
    Private Function mfnc_blnEntryCheck() As Boolean
        Dim blnRet As Boolean = False   '関数戻値

        ' Any exception in the test, such as non-numeric width text that CInt cannot convert, is
        ' swallowed and reported as False.
        Try
            If txtName.Text.Trim.Length > 0 _
            AndAlso txtText.Text.Trim.Length > 0 _
            AndAlso CInt("0" & txtWidth.Text) > 0 Then
                blnRet = True
            End If

        Catch ex As Exception
        End Try

        Return blnRet
    End Function

    '****************************************************************
    '  処 理 概 要：値を設定する
    '  戻        値：True  ： OK
    '            ：False : NG
    '****************************************************************
    Private Function mfnc_blnSetValue() As Boolean
        Dim blnRetValue As Boolean = False
        Dim strMessage As String
        Dim strCaption As String

        Try
            strMessage = ""
            strCaption = ""

            ' Whether the name already exists decides between overwriting an existing element and
            ' appending a new one. A missing file counts as not existing, so it goes down the
            ' append path, which creates the file.
            If mfnc_blnExistData() = True Then   '値存在チェック
                strMessage = txtName.Text.Trim &
                    " の値を書き換えます。" & vbNewLine &
                    "よろしいですか？"
                ' If the user answers No, nothing is written and the method returns False, so the
                ' dialog stays open for further edits.
                If MsgBox(strMessage, vbQuestion + vbYesNo, Me.Text) = vbYes Then
                    Dim dxml As XDocument
                    dxml = XDocument.Load(m_strFileName)
                    Dim dataGridStyle = From row In dxml.Descendants("DataGridViewStyle")
                                        Where row.Element("colName").Value = txtName.Text.Trim
                    ' Only the first element with a matching colName is updated. Any later
                    ' duplicates keep their old values.
                    dataGridStyle(0).Element("colText").Value = txtText.Text.Trim
                    dataGridStyle(0).Element("colWidth").Value = txtWidth.Text.Trim
                    dataGridStyle(0).Element("colAlignment").Value = mfnc_strAlignment()
                    dataGridStyle(0).Element("colVisible").Value = mfnc_strBoolean(chkVisible.Checked)
                    dataGridStyle(0).Element("colReadOnly").Value = mfnc_strBoolean(chkReadOnly.Checked)
                    dataGridStyle(0).Element("colResizable").Value = mfnc_strBoolean(chkResizable.Checked)
                    dataGridStyle(0).Element("colSortMode").Value = mfnc_strBoolean(chkSortMode.Checked)
                    dxml.Save(m_strFileName)
                    blnRetValue = True
                    ' Leaves the Try at once with the result already set to True after the save.
                    Exit Try
                End If
            Else
                ' Guarantees a file with an empty root before loading it. If the file cannot be
                ' created, nothing is appended and the method returns False.
                If mfnc_blnExistFile(m_strFileName) = True Then
                    Dim dxmlTable As XDocument
                    dxmlTable = XDocument.Load(m_strFileName)

                    Dim elmNew As XElement
                    elmNew = New XElement("DataGridViewStyle",
                                          New XElement("colName", txtName.Text.Trim),
                                          New XElement("colText", txtText.Text.Trim),
                                          New XElement("colWidth", txtWidth.Text.Trim),
                                          New XElement("colAlignment", mfnc_strAlignment()),
                                          New XElement("colVisible", mfnc_strBoolean(chkVisible.Checked)),
                                          New XElement("colReadOnly", mfnc_strBoolean(chkReadOnly.Checked)),
                                          New XElement("colResizable", mfnc_strBoolean(chkResizable.Checked)),
                                          New XElement("colSortMode", mfnc_strBoolean(chkSortMode.Checked)))
                    ' The new element is added as the last child of the root. The colName value is
                    ' not checked for uniqueness here, because the existence check has already
                    ' ruled out a match.
                    dxmlTable.Root.Add(elmNew)
                    dxmlTable.Save(m_strFileName)
                    blnRetValue = True
                End If
            End If

        Catch ex As Exception
        End Try

        Return blnRetValue
    End Function

    '****************************************************************
    '  処 理 概 要：定義が存在しない場合作成する
    '  戻        値：True  ： OK
    '            ：False : NG
    '****************************************************************
    Private Function mfnc_blnExistFile(ByVal strFileName As String) As Boolean
        ' Returns True when the file already existed or was just written. It returns False only
        ' when creating the file throws.
        Dim blnRetValue As Boolean = False

        Try
            If System.IO.File.Exists(strFileName) = False Then
                Dim sw As System.IO.StreamWriter =
                    New System.IO.StreamWriter(strFileName, False, System.Text.Encoding.GetEncoding("shift_jis"))
                Dim strWrite As String

                strWrite = ""
                ' The skeleton holds only the root element DataGridViewStyles, which the append
                ' path adds children to.
                strWrite += "<?xml version='1.0' encoding='utf-8'?>" & vbCrLf
                strWrite += "<DataGridViewStyles>" & vbCrLf
                strWrite += "</DataGridViewStyles>" & vbCrLf
                sw.Write(strWrite)
                sw.Close()
            End If

            blnRetValue = True
        Catch ex As Exception
        End Try

        Return blnRetValue
    End Function

    '****************************************************************
    '  処 理 概 要：値存在チェック
    '  戻        値：True  ： 存在する
    '            ：False : 存在しない
    '****************************************************************
    Private Function mfnc_blnExistData() As Boolean
        ' Returns False both when no element matches and when the file cannot be loaded or parsed,
        ' because the exception is swallowed.
        Dim blnRetValue As Boolean = False

        Try
            Dim dxmlTable As XDocument
            dxmlTable = XDocument.Load(m_strFileName)

            Dim dataGridStyle = From row In dxmlTable.Descendants("DataGridViewStyle")
                                Where row.Element("colName").Value = txtName.Text.Trim
            ' Any number of matches, one or several, gives True. Duplicates are not counted.
            For Each rowfound As XElement In dataGridStyle
                blnRetValue = True
            Next
        Catch ex As Exception
        End Try

        Return blnRetValue
    End Function

    '****************************************************************
    '  処 理 概 要：HorizontalAlignment 向け位置の文字列作成
    '  戻        値：HorizontalAlignment 向け位置の文字列
    '****************************************************************
    Private Function mfnc_strAlignment() As String
        Dim strAlign As String = ""

        ' Select Case True takes the first checked option in the order listed. If none is checked,
        ' the result is an empty string, which the constructor's Select Case does not match.
        Select Case True
            Case optNotSet.Checked
                strAlign = "NotSet"
            Case optTopLeft.Checked
                strAlign = "TopLeft"
            Case optTopCenter.Checked
                strAlign = "TopCenter"
            Case optTopRight.Checked
                strAlign = "TopRight"
            Case optMiddleLeft.Checked
                strAlign = "MiddleLeft"
            Case optMiddleCenter.Checked
                strAlign = "MiddleCenter"
            Case optMiddleRight.Checked
                strAlign = "MiddleRight"
            Case optBottomLeft.Checked
                strAlign = "BottomLeft"
            Case optBottomCenter.Checked
                strAlign = "BottomCenter"
            Case optBottomRight.Checked
                strAlign = "BottomRight"
        End Select

        Return strAlign
    End Function

    '****************************************************************
    '  処 理 概 要：Boolean を 文字列 0 か 1 へ変換
    '  戻        値：変換値
    '****************************************************************
    Private Function mfnc_strBoolean(blnValue As Boolean) As String
        ' Checkbox states are stored as the text "1" or "0" in the XML elements rather than as
        ' True or False.
        Dim strRetValue As String = ""

        If blnValue = True Then
            strRetValue = "1"
        Else
            strRetValue = "0"
        End If
        Return strRetValue
    End Function
End Class
