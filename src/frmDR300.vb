''' <summary>
''' A settings form that edits the per-item and paper settings for a chosen label layout and stores
''' them in two text files beside the layout file. btnGetInfo fills the grid with default rows built
''' from the LabelPrinter item list, after pointing the shared control at the layout selected in
''' cboLayout. btnSave writes the grid as tab-separated lines and the fifteen txtMedia boxes as one
''' value per line, and btnLoad reads both files back. The file names come from the layout path with
''' "mllay" replaced by C_DR300_FIELD or C_DR300_MEDIA, so saving and loading must use the same
''' layout name.
''' </summary>
Public Class frmDR300
    ''' <summary>
    ''' Supplied by the caller through the constructor; btnGetInfo changes its LayoutFile, so that
    ''' setting stays on the caller's control after this form closes.
    ''' </summary>
    Private mMLmeControl As AxMLMECONTROLLib.AxMLmeControl

    Sub New(MLmeControl As AxMLMECONTROLLib.AxMLmeControl)

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        mMLmeControl = MLmeControl
    End Sub

    Private Sub frmDR300_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'テキストボックスの初期化
        Init_Text()
    End Sub

    Private Sub btnGetInfo_Click(sender As Object, e As EventArgs) Handles btnGetInfo.Click
        Dim strStartupPath As String
        Dim DR300 As LabelPrinter

        strStartupPath = Application.StartupPath & "\Label\"
        ' SelectedItem must be set here, and LayoutFile is assigned before LabelPrinter is built
        ' from the same control.
        mMLmeControl.LayoutFile = strStartupPath & Trim(cboLayout.SelectedItem.ToString)
        DR300 = New LabelPrinter(mMLmeControl)

        '-----------------------------------------------------------------
        '表示されているレイアウトの内容をグリッドへ設定する
        '-----------------------------------------------------------------
        '全てクリア
        dgvItemInfo.Rows.Clear()

        ' The grid keeps its row for new entries after the layout items.
        dgvItemInfo.RowCount = DR300.glstItemForm.Count + 1

        Dim i As Integer
        For i = 0 To DR300.glstItemForm.Count - 1
            Dim item As LabelPrinter.ItemForm = DR300.glstItemForm(i)
            ' This item gets no settings; its row holds only the name, which LabelPrinter skips,
            ' while No keeps the layout index, i + 1.
            If item.strName = "発行枚数" Then
                dgvItemInfo.Rows(i).Cells("ItemName").Value = item.strName
                Continue For
            End If

            dgvItemInfo.Rows(i).Cells("No").Value = i + 1
            dgvItemInfo.Rows(i).Cells("ItemName").Value = item.strName
            ' Any name containing "JAN" gets item type "71", for example "JANコード"; every other
            ' name gets "10".
            If item.strName.IndexOf("JAN") >= 0 Then
                dgvItemInfo.Rows(i).Cells("ItemType").Value = "71"
            Else
                dgvItemInfo.Rows(i).Cells("ItemType").Value = "10"
            End If
            ' These defaults are fixed-width zero strings whose widths match the grid columns they
            ' fill.
            dgvItemInfo.Rows(i).Cells("Moji").Value = "0"
            dgvItemInfo.Rows(i).Cells("PosV").Value = "0000"
            dgvItemInfo.Rows(i).Cells("PosH").Value = "000"
            dgvItemInfo.Rows(i).Cells("Rotation").Value = "0"
            dgvItemInfo.Rows(i).Cells("ItemGap").Value = "00"
            dgvItemInfo.Rows(i).Cells("BairituV").Value = "0"
            dgvItemInfo.Rows(i).Cells("BairituH").Value = "0"
            dgvItemInfo.Rows(i).Cells("BcrHeight").Value = "0000"
        Next

    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Dim strMsg As String
        Dim strText As String = ""
        Dim strLayoutPath As String = Application.StartupPath & "\Label\" & Trim(cboLayout.Text)
        Dim strFname As String = ""
        Dim res As DialogResult = Windows.Forms.DialogResult.No

        ' Val returns 0 both for "0000" and for text that does not start with a number, so both
        ' stop the save.
        If Val(txtMedia_00.Text) = 0 Then
            strMsg = "用紙サイズがゼロです。保存を中止します。"
            MessageBox.Show(strMsg, "確認",
                                MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' RowCount includes the grid's empty new-entry row, so one row means no item rows exist.
        If dgvItemInfo.RowCount <= 1 Then
            strMsg = "印字項目内容が設定されていません。保存を中止します。　"
            MessageBox.Show(strMsg, "確認",
                                MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        strMsg = "表示されている内容で保存します。よろしいですか？　"
        res = MessageBox.Show(strMsg, "確認",
                            MessageBoxButtons.YesNo, MessageBoxIcon.Question)

        If res = DialogResult.No Then
            Exit Sub
        End If
        ' The loop stops at RowCount - 2 to skip the new-entry row, and it starts x at 1 to leave
        ' out the No column. Every value, including the last, is followed by a tab. For example, a
        ' grid with 10 columns writes 9 values and 9 tabs per line.
        For y As Integer = 0 To dgvItemInfo.RowCount - 2
            For x As Integer = 1 To dgvItemInfo.ColumnCount - 1
                strText = strText & dgvItemInfo.Rows(y).Cells(x).Value & vbTab
            Next
            strText = strText & vbCrLf
        Next
        ' Replace changes every "mllay" in the whole path, not only the extension.
        strFname = Replace(strLayoutPath, "mllay", C_DR300_FIELD)
        ' Passing False overwrites any earlier file. This file uses Shift_JIS, and btnLoad reads
        ' it back with the same encoding.
        My.Computer.FileSystem.WriteAllText(strFname, strText, False, System.Text.Encoding.GetEncoding("Shift_JIS"))

        strText = ""
        strText = strText & (txtMedia_00.Text) & vbCrLf
        strText = strText & (txtMedia_01.Text) & vbCrLf
        strText = strText & (txtMedia_02.Text) & vbCrLf
        strText = strText & (txtMedia_03.Text) & vbCrLf
        strText = strText & (txtMedia_04.Text) & vbCrLf
        strText = strText & (txtMedia_05.Text) & vbCrLf
        strText = strText & (txtMedia_06.Text) & vbCrLf
        strText = strText & (txtMedia_07.Text) & vbCrLf
        strText = strText & (txtMedia_08.Text) & vbCrLf
        strText = strText & (txtMedia_09.Text) & vbCrLf
        strText = strText & (txtMedia_10.Text) & vbCrLf
        strText = strText & (txtMedia_11.Text) & vbCrLf
        strText = strText & (txtMedia_12.Text) & vbCrLf
        strText = strText & (txtMedia_13.Text) & vbCrLf
        strText = strText & (txtMedia_14.Text) & vbCrLf
        strFname = Replace(strLayoutPath, "mllay", C_DR300_MEDIA)
        My.Computer.FileSystem.WriteAllText(strFname, strText, False)

        strMsg = "設定値を保存しました。"
        MessageBox.Show(strMsg, "確認",
                            MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub

    Private Sub btnLoad_Click(sender As Object, e As EventArgs) Handles btnLoad.Click
        Dim strMsg As String
        Dim strLayoutPath As String = Application.StartupPath & "\Label\" & Trim(cboLayout.Text)
        Dim strFname As String = ""

        '-------------------------------------------------------------------------
        '項目設定一覧
        '-------------------------------------------------------------------------
        strFname = Replace(strLayoutPath, "mllay", C_DR300_FIELD)
        If My.Computer.FileSystem.FileExists(strFname) Then
            Dim strContents As String = My.Computer.FileSystem.ReadAllText(strFname, System.Text.Encoding.GetEncoding("Shift_JIS"))
            ' The trailing CRLF after the last row leaves one empty element at the end. For
            ' example, 3 saved rows give 4 elements, which fills the 3 item rows and the new-entry
            ' row.
            Dim astr() As String = Split(strContents, vbCrLf)
            '全てクリア
            dgvItemInfo.Rows.Clear()

            dgvItemInfo.RowCount = astr.Length
            For i As Integer = 0 To dgvItemInfo.RowCount - 1
                Dim line() As String = Split(astr(i), vbTab)
                With dgvItemInfo.Rows(i)
                    ' No is renumbered 1, 2, 3… here, including the "発行枚数" row that btnGetInfo
                    ' left without a number.
                    .Cells(0).Value = i + 1
                    For j As Integer = 1 To dgvItemInfo.ColumnCount - 1
                        ' Values shift one column right because the No column was never saved.
                        ' Because each line ends in a tab, a 10-column grid splits each line into
                        ' 10 parts, so every j from 1 to 9 passes this check.
                        If j < line.Length Then
                            .Cells(j).Value = line(j - 1)
                        End If
                    Next
                End With
            Next
        Else
            strMsg = strFname & " のフィールド設定ファイルは在りません"
            MessageBox.Show(strMsg, "確認",
                                        MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' If the field file is missing, the media file is not read either.
            Exit Sub
        End If

        '-------------------------------------------------------------------------
        '用紙設定
        '-------------------------------------------------------------------------
        strFname = Replace(strLayoutPath, "mllay", C_DR300_MEDIA)
        If My.Computer.FileSystem.FileExists(strFname) Then
            Dim strContents As String = My.Computer.FileSystem.ReadAllText(strFname)
            Dim astr() As String = Split(strContents, vbCrLf)

            ' The file must split into at least 15 parts. A file saved by btnSave has 15 lines
            ' plus one empty element after the final CRLF.
            txtMedia_00.Text = (astr(0))
            txtMedia_01.Text = (astr(1))
            txtMedia_02.Text = (astr(2))
            txtMedia_03.Text = (astr(3))
            txtMedia_04.Text = (astr(4))
            txtMedia_05.Text = (astr(5))
            txtMedia_06.Text = (astr(6))
            txtMedia_07.Text = (astr(7))
            txtMedia_08.Text = (astr(8))
            txtMedia_09.Text = (astr(9))
            txtMedia_10.Text = (astr(10))
            txtMedia_11.Text = (astr(11))
            txtMedia_12.Text = (astr(12))
            txtMedia_13.Text = (astr(13))
            txtMedia_14.Text = (astr(14))

        Else
            strMsg = strFname & " の用紙設定ファイルが在りません"
            MessageBox.Show(strMsg, "確認",
                                    MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If

    End Sub
    ''' <summary>
    ''' Fills each NnsTextBox in GroupBox1 with as many zeros as its MaxLength allows, so MaxLength
    ''' 4 gives "0000".
    ''' </summary>
    Private Sub Init_Text()
        'テキストボックスの初期化
        For Each ctl As Control In GroupBox1.Controls
            ' The check matches the exact type only, so a control of a derived type is left
            ' unchanged.
            If ctl.GetType Is GetType(NnsTextBox.NnsTextBox) Then
                ctl.Text = StrDup(CType(ctl, TextBox).MaxLength, "0"c)
            End If
        Next ctl

    End Sub

    Private Sub btn01_Click(sender As Object, e As EventArgs) Handles btn01.Click
        Me.Close()
    End Sub
End Class
