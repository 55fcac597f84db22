Imports System.IO

''' <summary>Staff at start, search, filters, selection, grid editing, cancel and the settings file.</summary>
<TestFixture>
Public Class MainWindowTests
    Private frm As TagPrintForm

    ''' <summary>
    ''' Master data for the lookups: MAKER, SIIRE and TENPO names by code, SNAME names keyed by MAIN
    ''' and SUB, and four SYOHN rows for the product AB-1.
    ''' </summary>
    <SetUp>
    Public Sub SetUp()
        Reset()
        AddLayout("01_tag.mllay", "JAN1-CODE")
        Exec("INSERT INTO MAKER (KAISYA, CD, NM) VALUES (1, 5, 'ブランドA'), (1, 7, 'ブランドB')")
        Exec("INSERT INTO SIIRE (KAISYA, CD, NM) VALUES (1, 10, '仕入先X')")
        Exec("INSERT INTO TENPO (KAISYA, CD, NM) VALUES (1, 1, '本店'), (1, 2, '支店')")
        ' MAIN 98 SUB 3 gives CM1 3 the name セール, and MAIN 3 SUB 2 names season 2. MAIN 6 holds
        ' the size names M and L for size numbers 2 and 3.
        Exec("INSERT INTO SNAME (KAISYA, MAIN, SUB, NM) VALUES (1, 98, 3, 'セール'), (1, 3, 2, '2026年春'), (1, 6, 2, 'M'), (1, 6, 3, 'L')")
        ' Size number 2 appears twice and one row has none, yet SIZE_ALL in the search test shows
        ' M and L once each, M first.
        Exec("INSERT INTO SYOHN (KAISYA, SIIRE, HINBAN, SIZENO) VALUES (1, 10, 'AB-1', 3), (1, 10, 'AB-1', 2), (1, 10, 'AB-1', 2), (1, 10, 'AB-1', NULL)")
        frm = Nothing
    End Sub

    <TearDown>
    Public Sub TearDown()
        If frm IsNot Nothing Then frm.Close()
    End Sub

    ''' <summary>
    ''' Queues an action that types the password into the dialog's only TextBox and presses its
    ''' accept button.
    ''' </summary>
    Private Sub EnterPassword(ByVal strPass As String)
        DialogActions.Enqueue(Sub(dlg As Form)
                                  dlg.Controls.OfType(Of TextBox).Single.Text = strPass
                                  dlg.AcceptButton.PerformClick()
                              End Sub)
    End Sub

    <Test>
    Public Sub UnknownStaffIsChosenInTheLookupAndCheckedWithItsPassword()
        ' Staff 9 is unknown, so the form asks for staff at start through the lookup.
        Reset("Xml担当者=9")
        Exec("INSERT INTO TANTO (KAISYA, CD, NM, PASSWORD) VALUES (1, 2, '山田', 1234)")
        Dim lstHeader As New List(Of String)
        ' While the lookup is open, the header still reads 担当者未登録 and the lookup lists two staff
        ' rows.
        ChooseInLookup(2, Sub(dlg As Form)
                              lstHeader.Add(Application.OpenForms.OfType(Of TagPrintForm).Single.CntHP.mcntHP_NAME(9))
                              lstHeader.Add(dlg.Controls.OfType(Of DataGridView).Single.RowCount.ToString)
                          End Sub)
        ' The wrong password 1111 gives one message and brings the lookup back. Choosing 2 again
        ' with 1234 is then accepted.
        EnterPassword("1111")
        ChooseInLookup(2)
        EnterPassword("1234")
        frm = StartForm()
        Assert.AreEqual({"担当者未登録", "2"}, lstHeader)
        Assert.AreEqual({"パスワードが違います。担当者入力できません"}, Messages)
        ' The chosen staff's name goes into header text 9 and its code into glngIni担当者. Every
        ' queued dialog action has been used.
        Assert.AreEqual("山田", frm.CntHP.mcntHP_NAME(9))
        Assert.AreEqual(2, glngIni担当者)
        Assert.AreEqual(0, DialogActions.Count)
    End Sub

    <Test>
    Public Sub SearchSelectsTheFilteredRowsWithTheirNames()
        WriteMyIni("XmlSizeALL", "1", "XmlTenpo", "1")
        ' Each later row differs from row 1 in one column. With supplier-to 7, only two of the
        ' seven rows pass the default filters.
        AddTag(1, "HINBAN", "AB-1", "CM1", 3, "KISETU", 2)
        AddTag(2, "HINBAN", "CD-2")
        AddTag(3, "DENPNO", 33)
        AddTag(4, "LABELNO", 2)
        AddTag(5, "MAKER", 8)
        AddTag(6, "HDATE", 20261210)
        AddTag(7, "TENPO", 2)
        frm = StartForm()
        frm.txtSiire_To.Text = "7"
        Press(frm, Keys.F11)
        Assert.AreEqual("2", frm.lbl抽出件数.Text)
        With frm.dgvTAG.Rows(0).Cells
            ' Names come from SNAME: CM1 3 is セール, an unset CM2 shows as empty text, and season 2
            ' is 2026年春.
            Assert.AreEqual("セール", .Item("CM1").Value)
            Assert.AreEqual("", .Item("CM2").Value)
            Assert.AreEqual("2026年春", .Item("KISETU_NM").Value)
            Assert.AreEqual("       M   L", frm.dgvTAG.Rows(0).Cells("SIZE_ALL").Value)
        End With
        ' The product-number filter AB narrows the list to a single row.
        frm.txt品番.Text = "AB"
        Press(frm, Keys.F11)
        Assert.AreEqual(1, frm.dgvTAG.RowCount)
        frm.txt品番.Text = ""
        ' chkDelPrint with store-to 2 lists only SEQ 6, the row that already has an HDATE.
        frm.chkDelPrint.Checked = True
        frm.txtTenpo_To.Text = "2"
        Press(frm, Keys.F11)
        Assert.AreEqual(1, frm.dgvTAG.RowCount)
        Assert.AreEqual(6, frm.dgvTAG.Rows(0).Cells("SEQ").Value)
        frm.chkDelPrint.Checked = False
        ' Data kind 0 with the widest supplier range still gives one row and no message. Kind 3
        ' finds nothing and says so.
        frm.cboData.SelectedIndex = 0
        frm.txtSiire_To.Text = "999999999"
        Press(frm, Keys.F11)
        Assert.AreEqual(1, frm.dgvTAG.RowCount)
        Assert.IsEmpty(Messages)
        frm.cboData.SelectedIndex = 3
        Press(frm, Keys.F11)
        Assert.AreEqual({"発行するタグデータはありません。"}, Messages)
    End Sub

    <Test>
    Public Sub FilterCodesShowTheirNamesAndDropDownsFillCodeAndName()
        WriteMyIni("XmlTenpo", "1")
        frm = StartForm()
        ' Without the supplier parameter, the supplier codes are looked up in MAKER. Code 5 is
        ' ブランドA, and 6, which has no row, shows 未登録.
        frm.txtSiire_From.Text = "5"
        Invoke(frm, "txtSiire_From_Validated", Nothing, EventArgs.Empty)
        Assert.AreEqual("ブランドA", frm.lblSiireNM_From.Text)
        frm.txtSiire_To.Text = "6"
        Invoke(frm, "txtSiire_To_Validated", Nothing, EventArgs.Empty)
        Assert.AreEqual("未登録", frm.lblSiireNM_To.Text)
        ' Choosing the second drop-down entry fills in both the code 7 and its name.
        frm.cboSiire_To.SelectedIndex = 1
        Invoke(frm, "cboSiire_To_SelectionChangeCommitted", Nothing, EventArgs.Empty)
        Assert.AreEqual({"7", "ブランドB"}, {frm.txtSiire_To.Text, frm.lblSiireNM_To.Text})
        ' Store codes are looked up in TENPO the same way.
        frm.txtTenpo_From.Text = "2"
        Invoke(frm, "txtTenpo_From_Validated", Nothing, EventArgs.Empty)
        Assert.AreEqual("支店", frm.lblTenpoNM_From.Text)
        frm.cboTenpo_To.SelectedIndex = 0
        Invoke(frm, "cboTenpo_To_SelectionChangeCommitted", Nothing, EventArgs.Empty)
        Assert.AreEqual({"1", "本店"}, {frm.txtTenpo_To.Text, frm.lblTenpoNM_To.Text})
    End Sub

    <Test>
    Public Sub SupplierWordingAndRangeFollowTheParameter()
        ' SNAME MAIN 999 SUB 330 with VALUE1 1 switches the wording to 仕入先 and the lookups to
        ' SIIRE. The drop-down then shows 仕入先X, and the range 10 to 10 leaves out row 2, whose
        ' supplier is 20.
        Exec("INSERT INTO SNAME (KAISYA, MAIN, SUB, VALUE1) VALUES (1, 999, 330, 1)")
        AddTag(1)
        AddTag(2, "SIIRE", 20)
        frm = StartForm()
        Assert.AreEqual("仕入先 :", frm.lblSiireCD.Text)
        Assert.AreEqual("仕入先X", frm.cboSiire_From.Text)
        frm.txtSiire_From.Text = "10"
        frm.txtSiire_To.Text = "10"
        Press(frm, Keys.F11)
        Assert.AreEqual("1", frm.lbl抽出件数.Text)
    End Sub

    <Test>
    Public Sub SelectAllAndClearFollowTheCount()
        AddTag(1)
        AddTag(2)
        frm = StartForm()
        Press(frm, Keys.F11)
        ' F5 selects every listed row and F6 clears the selection, and the selected count follows
        ' both.
        Press(frm, Keys.F5)
        Assert.AreEqual("2", frm.lbl選択件数.Text)
        Press(frm, Keys.F6)
        Assert.AreEqual("0", frm.lbl選択件数.Text)
    End Sub

    <Test>
    Public Sub GridTakesDigitsInNumericColumnsAndTextInMemosAndTicksAtOnce()
        AddTag(1)
        frm = StartForm()
        Press(frm, Keys.F11)
        Dim dgv As DataGridView = frm.dgvTAG
        ' MAISUU is numeric: the editing box refuses a letter, takes a digit and turns emptied
        ' text into 0.
        dgv.CurrentCell = dgv.Rows(0).Cells("MAISUU")
        dgv.BeginEdit(True)
        Dim ctl As Control = dgv.EditingControl
        Dim eLetter As New KeyPressEventArgs("a"c), eDigit As New KeyPressEventArgs("5"c)
        Invoke(frm, "TextEditCtrl_KeyPress", ctl, eLetter)
        Invoke(frm, "TextEditCtrl_KeyPress", ctl, eDigit)
        Assert.AreEqual({True, False}, {eLetter.Handled, eDigit.Handled})
        ctl.Text = ""
        Assert.AreEqual("0", ctl.Text)
        dgv.EndEdit()
        ' A memo column takes letters and may be left empty.
        dgv.CurrentCell = dgv.Rows(0).Cells("MEMO1")
        dgv.BeginEdit(True)
        Dim eMemo As New KeyPressEventArgs("a"c)
        Invoke(frm, "TextEditCtrl_KeyPress", dgv.EditingControl, eMemo)
        Assert.False(eMemo.Handled)
        dgv.EditingControl.Text = ""
        Assert.AreEqual("", dgv.EditingControl.Text)
        dgv.EndEdit()
        ' Ticking Complete is committed at once, so the cell is not left dirty.
        dgv.CurrentCell = dgv.Rows(0).Cells("Complete")
        dgv.BeginEdit(True)
        DirectCast(dgv.CurrentCell, DataGridViewCheckBoxCell).EditingCellFormattedValue = True
        dgv.NotifyCurrentCellDirty(True)
        Assert.False(dgv.IsCurrentCellDirty)
    End Sub

    <Test>
    Public Sub F3RestoresDataKindAndStoreRange()
        ' F3 restores the data kind from XmlKindIni and, with XmlTenpo 9, the store range 0 to
        ' 99999. This undoes the changes made below.
        WriteMyIni("XmlKindIni", "0", "XmlTenpo", "9")
        frm = StartForm()
        frm.cboData.SelectedIndex = 3
        frm.txtTenpo_From.Text = "5"
        frm.txtTenpo_To.Text = "6"
        Press(frm, Keys.F3)
        Assert.AreEqual({"0", "0", "99999"}, {frm.cboData.SelectedIndex.ToString, frm.txtTenpo_From.Text, frm.txtTenpo_To.Text})
    End Sub

    <Test>
    Public Sub SettingsFileOptionsChangeTheWindow()
        ' With these values the form shows the full store range, sets gblnNotKanma and
        ' gblnSizeALL, checks and locks chkOutCut, clears and locks chkCut, picks data kind 2,
        ' shows btn02 and uses the XmlMakerName wording, all without a message.
        WriteMyIni("XmlTenpo", "9", "XmlPriceKanma", "1", "XmlSizeALL", "1", "XmlCut_Jan", "1", "XmlCut_1Mai", "11",
                   "XmlKindIni", "2", "XmlRegistSyohn", "1", "XmlMakerName", "メーカー")
        frm = StartForm()
        Assert.AreEqual({"0", "99999"}, {frm.txtTenpo_From.Text, frm.txtTenpo_To.Text})
        Assert.True(frm.txtTenpo_From.Visible)
        Assert.True(gblnNotKanma)
        Assert.True(gblnSizeALL)
        Assert.AreEqual({True, False}, {frm.chkOutCut.Checked, frm.chkOutCut.Enabled})
        Assert.AreEqual({False, False}, {frm.chkCut.Checked, frm.chkCut.Enabled})
        Assert.AreEqual(2, frm.cboData.SelectedIndex)
        Assert.True(frm.btn02.Visible)
        Assert.AreEqual("メーカー :", frm.lblSiireCD.Text)
        Assert.IsEmpty(Messages)
    End Sub

    <Test>
    Public Sub BadSettingsFileGivesItsWarning()
        ' A truncated settings file gives one warning. The warning names DRAMEMEX.xml, although
        ' the file read is DRAMEMEX_タグ印刷.xml.
        File.WriteAllText(Path.Combine(Dir, "Ini", "DRAMEMEX_タグ印刷.xml"), "<XmlMyIni><XmlTenpo>")
        frm = StartForm()
        Assert.AreEqual({"設定ファイル(DRAMEMEX.xml)の記述内容が不正です。"}, Messages)
    End Sub
End Class
