' Handles the filter inputs and the tag grid of the tag print form. Settings XML files are read as
' Shift_JIS into the XmlData and XmlMyIni structures. The supplier and store range fields each
' pair a text box for the code, a name label filled through fncGetNM_MyTable, and a combo whose
' selected index is read back as a row of gdtbMAKER or gdtbTENPO. Focus handlers write hints into
' lblMessage, and Enter keys steer focus toward BtnSearch. The grid handlers restrict cell input,
' track the selection, and pass rows flagged Complete to gobjTag.
Option Strict Off
Option Explicit On

Partial Public Class TagPrintForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Target of fncReadDR300. XmlSerializer expects a root element named XmlData with child
    ''' elements named exactly like these fields. Every value arrives as a string, so any number
    ''' parsing is left to whatever reads mudtDR300.
    ''' </summary>
    Structure XmlData
        Dim XmlPort As String
        Dim XmlBaudRate As String
        Dim XmlTimeOut As String
    End Structure

    ''' <summary>
    ''' Target of fncReadMyIni, filled into mudtMyIni the same way as XmlData. A missing element
    ''' leaves its field Nothing rather than giving it a default value.
    ''' </summary>
    Structure XmlMyIni
        Dim XmlTenpo As String '店舗使用
        Dim XmlManualPos As String
        Dim XmlRegistDisable As String
        Dim XmlPriceKanma As String
        Dim XmlCut_Jan As String
        Dim XmlCut_1Mai As String
        Dim XmlSizeALL As String
        Dim XmlKindIni As String
        Dim XmlRegistSyohn As String
        Dim XmlMakerName As String
    End Structure

''' <summary>
''' Returns 0 on success, because a VB function that never assigns its result returns the type's
''' default. Returns -1 when the file does not exist and -2 for any other failure, such as malformed
''' XML or a wrong root element. On failure mudtDR300 keeps its previous value, since the assignment
''' only runs after Deserialize succeeds.
''' </summary>
Private Function fncReadDR300(ByVal strFileName As String) As Integer

    Dim udtSerializer As System.Xml.Serialization.XmlSerializer
    Dim e As System.Text.Encoding
    ' The file is decoded as Shift_JIS, so a settings file saved in another encoding can have its
    ' non-ASCII text garbled.
    e = System.Text.Encoding.GetEncoding("Shift_JIS")
    udtSerializer = New System.Xml.Serialization.XmlSerializer(GetType(XmlData))
    Try
        ' Using closes the reader even when Deserialize throws, so the file is released before the
        ' Catch branches set the error code.
        Using TheFile As New System.IO.StreamReader(strFileName, e)
            mudtDR300 = CType(udtSerializer.Deserialize(TheFile), XmlData)
        End Using
    Catch ex As System.IO.FileNotFoundException
        fncReadDR300 = -1
    Catch exx As Exception
        fncReadDR300 = -2
    End Try
End Function


''' <summary>
''' Same contract as fncReadDR300, but it fills mudtMyIni. It returns 0 on success, -1 for a missing
''' file and -2 for any other read or parse error, and mudtMyIni is left untouched on failure.
''' </summary>
Private Function fncReadMyIni(ByVal strFileName As String) As Integer

    Dim udtSerializer As System.Xml.Serialization.XmlSerializer
    Dim e As System.Text.Encoding
    e = System.Text.Encoding.GetEncoding("Shift_JIS")
    udtSerializer = New System.Xml.Serialization.XmlSerializer(GetType(XmlMyIni))
    Try
        Using TheFile As New System.IO.StreamReader(strFileName, e)
            mudtMyIni = CType(udtSerializer.Deserialize(TheFile), XmlMyIni)
        End Using
    Catch ex As System.IO.FileNotFoundException
        fncReadMyIni = -1
    Catch exx As Exception
        fncReadMyIni = -2
    End Try
End Function


    ''' <summary>
    ''' Shows the supplier name for the start code. A code of 0 or below clears the label instead of
    ''' showing the not-registered text that fncGetNM_MyTable would return for an unknown code.
    ''' </summary>
    Private Sub txtSiire_From_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSiire_From.Validated

        If 0 < fncCheck_CInt(txtSiire_From.Text) Then
            lblSiireNM_From.Text = fncGetNM_MyTable(gdtbMAKER, fncCheck_CInt(txtSiire_From.Text))
        Else
            lblSiireNM_From.Text = ""
        End If
        ' Refresh repaints the label at once rather than waiting for the next paint message.
        lblSiireNM_From.Refresh()

    End Sub

    Private Sub txtSiire_To_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSiire_To.Validated

        Dim iCD As Integer

        iCD = fncCheck_CInt(txtSiire_To.Text)
        ' Only end codes from 1 to 999998 are looked up; for example, 999999 or 0 leaves the label
        ' blank. The start field has no such upper limit.
        If (iCD < 999999) And (0 < iCD) Then
            lblSiireNM_To.Text = fncGetNM_MyTable(gdtbMAKER, iCD)
        Else
            lblSiireNM_To.Text = ""
        End If
        lblSiireNM_To.Refresh()

    End Sub


    Private Sub txtSiire_To_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSiire_To.KeyDown

    End Sub

    Private Sub cboSiire_From_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSiire_From.DropDown

        ' ドロップダウン表示時に、幅を広げる
        cboSiire_From.Width = cboSiire_From.Width + lblSiireNM_From.Width
    End Sub

    ''' <summary>
    ''' Subtracts the same label width that cboSiire_From_DropDown added, e.g. 20 + 200 = 220 on
    ''' open and 220 − 200 = 20 on close. The pair only restores the original width if the label's
    ''' width stays the same while the list is open. Focus then moves on to the end code.
    ''' </summary>
    Private Sub cboSiire_From_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSiire_From.DropDownClosed

        ' ドロップダウンを閉じる時に、幅を元に戻す
        cboSiire_From.Width = cboSiire_From.Width - lblSiireNM_From.Width
        txtSiire_To.Focus()

    End Sub

    ''' <summary>
    ''' SelectedIndex is used directly as a row index into gdtbMAKER. This holds only if the combo
    ''' lists that table's rows in table order, as it does when bound by subMF_Index_Get_Siire;
    ''' choosing the third entry copies CD and NM from Rows(2).
    ''' </summary>
    Private Sub cboSiire_From_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSiire_From.SelectionChangeCommitted

        ' アイテムを選択した場合、 仕入先コード と その名称 を反映させる

        txtSiire_From.Text = gdtbMAKER.Rows(cboSiire_From.SelectedIndex).Item("CD").ToString
        lblSiireNM_From.Text = gdtbMAKER.Rows(cboSiire_From.SelectedIndex).Item("NM").ToString
        txtSiire_To.Focus()

    End Sub

    Private Sub cboSiire_To_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSiire_To.DropDown

        ' Widens the combo by the name label's width; cboSiire_To_DropDownClosed undoes this.
        cboSiire_To.Width = cboSiire_To.Width + lblSiireNM_To.Width

    End Sub

    Private Sub cboSiire_To_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSiire_To.DropDownClosed

        ' ドロップダウンを閉じる時に、幅を元に戻す
        cboSiire_To.Width = cboSiire_To.Width - lblSiireNM_To.Width
        txtSiire_To.Focus()

    End Sub

    ''' <summary>
    ''' Uses the same index-to-row mapping as the start combo, filling in the end code and its name.
    ''' </summary>
    Private Sub cboSiire_To_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSiire_To.SelectionChangeCommitted

        ' アイテムを選択した場合、 仕入先コード と その名称 を反映させる

        txtSiire_To.Text = gdtbMAKER.Rows(cboSiire_To.SelectedIndex).Item("CD").ToString
        lblSiireNM_To.Text = gdtbMAKER.Rows(cboSiire_To.SelectedIndex).Item("NM").ToString
        txtSiire_To.Focus()

    End Sub

    ''' <summary>
    ''' Each GotFocus handler replaces lblMessage with a hint for the focused field and repaints it
    ''' immediately.
    ''' </summary>
    Private Sub cboPrinter_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboPrinter.GotFocus
        lblMessage.Text = "プリンターを指定して下さい"
        lblMessage.Refresh()
    End Sub


    Private Sub cboLayout_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboLayout.GotFocus
        lblMessage.Text = "検索条件：　レイアウトファイルを指定して下さい"
        lblMessage.Refresh()
    End Sub


    Private Sub txtSiire_From_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSiire_From.GotFocus
        ' gstrMakerSiire supplies the word used for this field. It is the same global that
        ' subMF_Index_Get_Siire compares to C_SIIRE to choose its data source.
        lblMessage.Text = "検索条件：　" & gstrMakerSiire & "の開始を指定して下さい"
        lblMessage.Refresh()
    End Sub

    Private Sub txtSiire_To_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSiire_To.GotFocus

        lblMessage.Text = "検索条件：　" & gstrMakerSiire & "の終了を指定して下さい"
        lblMessage.Refresh()

    End Sub

    Private Sub txt品番_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt品番.GotFocus
        lblMessage.Text = "検索条件：　品番を指定して下さい、入力無き場合は 検索条件外となります。"

        lblMessage.Refresh()

    End Sub

    ''' <summary>
    ''' Enter in the printer or layout combo moves focus the way Tab does: forward, only to tab
    ''' stops, into nested containers, wrapping after the last control.
    ''' </summary>
    Private Sub cbo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboPrinter.KeyDown, cboLayout.KeyDown
        If e.KeyCode = Keys.Enter Then
            SelectNextControl(Me.ActiveControl, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' When mblnUseTenpo is off, Enter in this combo skips the store range and goes straight to the
    ''' search button with an F11 hint. When stores are in use, it goes to the store start code.
    ''' </summary>
    Private Sub cboData_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboData.KeyDown

        '' 区分
        If e.KeyCode = Keys.Enter Then
            If Not mblnUseTenpo Then
                BtnSearch.Focus()
                lblMessage.Text = "F11 検索 で未発行データを抽出して下さい"

                lblMessage.Refresh()
            Else
                ' 店舗複数
                txtTenpo_From.Focus()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Store counterpart of the supplier start field, looking names up in gdtbTENPO.
    ''' fncGetNM_MyTable also returns a blank name for store code 99999.
    ''' </summary>
    Private Sub txtTenpo_From_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTenpo_From.Validated
        If 0 < fncCheck_CInt(txtTenpo_From.Text) Then
            lblTenpoNM_From.Text = fncGetNM_MyTable(gdtbTENPO, fncCheck_CInt(txtTenpo_From.Text))
        Else
            lblTenpoNM_From.Text = ""
        End If
        lblTenpoNM_From.Refresh()
    End Sub

    Private Sub txtTenpo_To_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTenpo_To.Validated
        Dim iCD As Integer

        iCD = fncCheck_CInt(txtTenpo_To.Text)
        ' End store codes from 1 to 99998 are looked up; 99999 and above, or 0 and below, clear
        ' the label.
        If (iCD < 99999) And (0 < iCD) Then
            lblTenpoNM_To.Text = fncGetNM_MyTable(gdtbTENPO, iCD)
        Else
            lblTenpoNM_To.Text = ""
        End If
        lblTenpoNM_To.Refresh()
    End Sub

    ''' <summary>
    ''' Enter on the last filter field hands focus to the search button and prompts for F11.
    ''' </summary>
    Private Sub txtTenpo_To_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTenpo_To.KeyDown

        If e.KeyCode = Keys.Enter Then
            BtnSearch.Focus()
            lblMessage.Text = "F11 検索 で未発行データを抽出して下さい"
            lblMessage.Refresh()
        End If
    End Sub


    '----------------------------
    Private Sub cboTenpo_From_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboTenpo_From.DropDown
        ' ドロップダウン表示時に、幅を広げる
        cboTenpo_From.Width = cboTenpo_From.Width + lblTenpoNM_From.Width
    End Sub

    ''' <summary>
    ''' Restores the width added on drop-down by subtracting the label width again, then moves focus
    ''' to the store end code.
    ''' </summary>
    Private Sub cboTenpo_From_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboTenpo_From.DropDownClosed
        ' ドロップダウンを閉じる時に、幅を元に戻す
        cboTenpo_From.Width = cboTenpo_From.Width - lblTenpoNM_From.Width
        txtTenpo_To.Focus()
    End Sub

    ''' <summary>
    ''' Relies on the combo's item order matching gdtbTENPO's row order, as subMF_Index_Get_Tenpo
    ''' binds it. SelectedIndex picks the row whose CD and NM are copied.
    ''' </summary>
    Private Sub cboTenpo_From_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboTenpo_From.SelectionChangeCommitted
        ' アイテムを選択した場合、 店舗コード と その名称 を反映させる
        txtTenpo_From.Text = gdtbTENPO.Rows(cboTenpo_From.SelectedIndex).Item("CD").ToString
        lblTenpoNM_From.Text = gdtbTENPO.Rows(cboTenpo_From.SelectedIndex).Item("NM").ToString
        txtTenpo_To.Focus()
    End Sub

    '----------------------------
    Private Sub cboTenpo_To_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboTenpo_To.DropDown
        ' ドロップダウン表示時に、幅を広げる
        cboTenpo_To.Width = cboTenpo_To.Width + lblTenpoNM_To.Width
    End Sub

    ''' <summary>
    ''' Restores the combo width; focus stays on the store end code.
    ''' </summary>
    Private Sub cboTenpo_To_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboTenpo_To.DropDownClosed
        ' ドロップダウンを閉じる時に、幅を元に戻す
        cboTenpo_To.Width = cboTenpo_To.Width - lblTenpoNM_To.Width
        txtTenpo_To.Focus()
    End Sub

    Private Sub cboTenpo_To_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboTenpo_To.SelectionChangeCommitted
        ' アイテムを選択した場合、 店舗コード と その名称 を反映させる
        txtTenpo_To.Text = gdtbTENPO.Rows(cboTenpo_To.SelectedIndex).Item("CD").ToString
        lblTenpoNM_To.Text = gdtbTENPO.Rows(cboTenpo_To.SelectedIndex).Item("NM").ToString
        txtTenpo_To.Focus()
    End Sub


    Private Sub txtTenpo_From_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTenpo_From.GotFocus
            lblMessage.Text = "検索条件：　店舗の開始を指定して下さい"
            lblMessage.Refresh()
    End Sub

    Private Sub txtTenpo_To_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTenpo_To.GotFocus
            lblMessage.Text = "検索条件：　店舗の終了を指定して下さい"
            lblMessage.Refresh()
    End Sub


    ' 使用する用のコントロール

    Private Sub dgvTAG_EditingControlShowing(ByVal sender As Object, ByVal e As DataGridViewEditingControlShowingEventArgs) Handles dgvTAG.EditingControlShowing
        ' 編集モードになった時のイベント
        ' 編集時にテキストボックスコントロールのイベントハンドラーを変更する
        TextEditCtrl = e.Control
        ' TextBoxのKeyPressのイベントにTextBox_KeyPressメソッドを追加する
        AddHandler TextEditCtrl.KeyPress, AddressOf TextEditCtrl_KeyPress
        ' TextChangedイベントにTextBox_TextChangedを追加する
        AddHandler TextEditCtrl.TextChanged, AddressOf TextEditCtrl_TextChanged
    End Sub

    ''' <summary>
    ''' MEMO1 and MEMO2 accept free text. In every other column only digits, Backspace and Enter get
    ''' through, and setting Handled drops anything else, so typing "a" or "-" into a count cell has
    ''' no effect.
    ''' </summary>
    Private Sub TextEditCtrl_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

        ' 現在のコントロールの列名を取得する
        Debug.WriteLine(dgvTAG.CurrentCell.OwningColumn.Name)
        If dgvTAG.CurrentCell.OwningColumn.Name = "MEMO1" Or dgvTAG.CurrentCell.OwningColumn.Name = "MEMO2" Then
            Return
        End If

        '入力のチェック
        If Not (("0"c <= e.KeyChar AndAlso e.KeyChar <= "9"c) Or e.KeyChar = ControlChars.Back Or e.KeyChar = ControlChars.Cr) Then

            e.Handled = True
        End If

    End Sub


    ''' <summary>
    ''' Outside the memo columns, clearing the cell turns it into 0 and selects it, so the value
    ''' never stays empty and the next digit typed replaces the 0. For example, backspacing "5"
    ''' gives a selected "0", and typing "3" then gives "3". Setting Text raises TextChanged again,
    ''' but the text is then "0", so it stops there.
    ''' </summary>
    Private Sub TextEditCtrl_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ' 編集中にセルの値が変わった時に発生する
        ' 　　セル内容がNullの場合０にする。

        ' 現在のコントロールの列名を取得する
        If dgvTAG.CurrentCell.OwningColumn.Name = "MEMO1" Or dgvTAG.CurrentCell.OwningColumn.Name = "MEMO2" Then
            Return
        End If
        If TextEditCtrl.Text = "" Then
            TextEditCtrl.Text = "0"
            TextEditCtrl.SelectAll()


        End If

    End Sub

    ''' <summary>
    ''' Detaches the handlers that dgvTAG_EditingControlShowing attached. Without this, each new
    ''' edit would add another copy to an editing control the grid reuses, and the key filter and
    ''' zero-fill would run several times per keystroke. The Nothing check covers an edit that ends
    ''' before any editing control was shown.
    ''' </summary>
    Private Sub dgvTAG_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvTAG.CellEndEdit
        ' 編集終了の時のイベント
        ' TextEditCtrl_KeyPress, TextEditCtrl_TextChangedのイベントを削除する
        If TextEditCtrl Is Nothing Then Return
        RemoveHandler TextEditCtrl.KeyPress, AddressOf TextEditCtrl_KeyPress
        RemoveHandler TextEditCtrl.TextChanged, AddressOf TextEditCtrl_TextChanged
    End Sub

    Private Sub dgvTAG_CellBeginEdit(ByVal sender As Object, ByVal e As DataGridViewCellCancelEventArgs) Handles dgvTAG.CellBeginEdit

        Dim COL_Index As Integer
        Dim LW_Index As Integer

        COL_Index = e.ColumnIndex
        LW_Index = e.RowIndex

        ' A row index below 0 means a header cell, so nothing is changed.
        If LW_Index < 0 Then Return

        ' 現在のコントロールの列名を取得する
        If dgvTAG.CurrentCell.OwningColumn.Name = "MEMO1" Or dgvTAG.CurrentCell.OwningColumn.Name = "MEMO2" Then
            ' Memo columns switch input to hiragana for Japanese text. All other columns turn the
            ' IME off, since they accept only digits.
            dgvTAG.ImeMode = ImeMode.Hiragana

        Else
            dgvTAG.ImeMode = ImeMode.Off
        End If

        ' Only columns 0 and 9 change the hint. Other columns keep the previous message, although
        ' it is still repainted.
        Select Case COL_Index
            Case 0
                lblMessage.Text = "発行枚数を確認、入力して下さい"
            Case 9
                lblMessage.Text = "強制的に印刷完了とします。（次回から抽出されません）"
        End Select
        lblMessage.Refresh()

    End Sub

    Private Sub dgvTAG_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgvTAG.CellMouseClick

        ' Clicks outside columns 0 and 9 are treated as row selection and show how to select rows.
        ' Clicks in those two columns leave the editing hints from dgvTAG_CellBeginEdit in place.
        If e.ColumnIndex <> 0 And e.ColumnIndex <> 9 Then
            lblMessage.Text = "　発行するデータを マウスで選択します。 （ドラッグ 又は ctrl ＋ クリック で個別選択）"
            lblMessage.Refresh()
        End If

    End Sub
    ''' <summary>
    ''' A pending change in column 9 is committed straight away, so the new value is in the cell
    ''' before the user leaves it, and code reading the row sees it.
    ''' </summary>
    Private Sub dgvTAG_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As EventArgs) Handles dgvTAG.CurrentCellDirtyStateChanged
        '直前の列番号と、未保存か調べる
        If (dgvTAG.CurrentCellAddress.X = 9) AndAlso dgvTAG.IsCurrentCellDirty Then
            '現在のセルをコミットする
            dgvTAG.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If
    End Sub

    Private Sub dgvTAG_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvTAG.SelectionChanged

        ' Keeps lbl選択件数 equal to the number of selected rows, including changes made by
        ' subSelectALL and subUnselectALL.
        lbl選択件数.Text = dgvTAG.SelectedRows.Count.ToString
        lbl選択件数.Refresh()

    End Sub

    ''' <summary>
    ''' Passes rows whose Complete cell is set to gobjTag one at a time. The company, terminal and
    ''' program id are set once; then each flagged row's key cells are copied in and fncUpDateHDATE
    ''' is called with its MAISUU and False. Returns True when no row is flagged or every call
    ''' succeeds. The loop stops at the first False, so rows above it have already been passed on
    ''' and rows below it have not.
    ''' </summary>
    Private Function fncUpdateComplete() As Boolean

        Dim i As Integer

        fncUpdateComplete = True
        With gobjTag
            .mintKAISYA = gintIni会社
            .mintTNMTNO = gintIni端末
            .mstrPGMID = gstrPGMID
        End With

        For i = 0 To dgvTAG.RowCount - 1
            With dgvTAG.Rows(i).Cells
                ' With Option Strict Off, the cell value is converted to Boolean implicitly, and
                ' the key cells below are assigned to gobjTag's fields without explicit
                ' conversion.
                If .Item("Complete").Value Then
                    gobjTag.mintS_DATE = .Item("S_DATE").Value
                    gobjTag.mintTENPO = .Item("TENPO").Value
                    gobjTag.mintDENPNO = .Item("DENPNO").Value
                    gobjTag.mintKUBN = .Item("KUBN").Value
                    gobjTag.mintSIIRE = .Item("SIIRE").Value
                    gobjTag.mintDENP = .Item("DENP").Value
                    gobjTag.mintSEQ = .Item("SEQ").Value
                    gobjTag.mintGYO = .Item("GYO").Value
                    gobjTag.mintMGYO = .Item("MGYO").Value
                    fncUpdateComplete = gobjTag.fncUpDateHDATE(.Item("MAISUU").Value, False)
                    If Not fncUpdateComplete Then Exit For
                End If
            End With
        Next

    End Function

    Private Sub subUnselectALL()

        Dim i As Integer

        With Me.dgvTAG
            For i = 0 To .RowCount - 1
                .Rows(i).Selected = False
            Next
        End With

    End Sub

    ''' <summary>
    ''' Selects every row one at a time, and each change drives dgvTAG_SelectionChanged to update
    ''' the selected count.
    ''' </summary>
    Private Sub subSelectALL()

        Dim i As Integer

        With Me.dgvTAG
            For i = 0 To .RowCount - 1
                .Rows(i).Selected = True
            Next
        End With

    End Sub

    ''' <summary>
    ''' Returns True as soon as any row has its Complete cell set. Returns False for an empty grid
    ''' or when no row is set; it checks the same cell that fncUpdateComplete acts on.
    ''' </summary>
    Private Function fncCheckComplete() As Boolean

        Dim i As Integer

        For i = 0 To dgvTAG.RowCount - 1
            If dgvTAG.Rows(i).Cells("Complete").Value Then
                Return True
            End If
        Next
        Return False


    End Function

End Class
