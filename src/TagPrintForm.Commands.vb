' Drives the tag printing screen from startup to close. The Shown handler connects to the
' database, fills the layout and printer lists, loads lookup tables and confirms the operator,
' then sub画面初期化 hides every function key that needs search results. KeyDown sends F1 to F12 to the
' same handlers as the buttons, so they share one path. F11 may first offer to delete completed
' rows, then fncFindDispTag fills the shared gdtbPrint table and binds it to dgvTAG, which reveals
' the select, unselect and print keys. Closing writes the operator, level and CSV path back to the
' shared settings object before shutting it down and closing the connection.
Option Strict Off
Option Explicit On

Imports System.Threading
Imports System.Runtime.InteropServices

Partial Public Class TagPrintForm
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Order matters here: fncInitDB runs before anything else reads the database, and any
    ''' non-empty error message it returns ends the process with End instead of a normal close.
    ''' </summary>
    Private Sub frmDRAMEMEX_Shown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Shown

        ' Default layout folder under the application folder; in ASP mode it is replaced by the
        ' client's C drive reached through the remote desktop \\tsclient share.
        Dim pstrLayoutPath As String = Application.StartupPath & C_DIR_LABEL
        Dim pstrErrMsg As String

        CntHP.mcntHP_Disp()

        lblMessage.Text = " 初期情報を取得中・・・  しばらくお待ち下さい"
        ' Refresh paints the waiting message before the blocking database work starts.
        Me.Refresh()

        pstrErrMsg = fncInitDB()
        If pstrErrMsg <> "" Then
            MessageBox.Show(pstrErrMsg, "確認", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End
        End If

        If gblnASP = True Then
            pstrLayoutPath = "\\tsclient\c\MATE\Label"
            CheckClientDir("ご確認下さい")
        End If
        SetLayoutFiles(pstrLayoutPath, cboLayout)

        Dim strPATH As String = Application.StartupPath & "\Label\DR300.xml"

        ' DR300 is offered only when its XML file exists, and it is still added after a nonzero
        ' fncReadDR300 result; the user only sees a warning.
        If My.Computer.FileSystem.FileExists(strPATH) Then
            If fncReadDR300(strPATH) <> 0 Then
                pstrErrMsg = "プリンターDR300の通信設定(DR300.xml)の記述内容が不正です。"
                MessageBox.Show(pstrErrMsg, "確認", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If

            cboPrinter.Items.Add("DR300")

        End If

        ' Fills the rest of cboPrinter, after the DR300 entry if one was added.
        SetPrinterDrivers("SATO", cboPrinter)

        subMF_Index_Get_Siire(Me.cboSiire_From)

        cboSiire_To.DataSource = gdtbMAKER
        cboSiire_To.DisplayMember = "NM"

        If gstrMakerSiire = C_SIIRE Then
            lblSiireCD.Text = gstrMakerSiire & " :"
        End If

        ' A non-blank XmlMakerName wins over the label set from gstrMakerSiire because it is
        ' assigned later.
        If Trim(mudtMyIni.XmlMakerName) <> "" Then
            lblSiireCD.Text = mudtMyIni.XmlMakerName & " :"
        End If

        ' These global lookup tables are what fncFindDispTag later uses to turn CM and season
        ' codes into names; size and color tables load only when their name-type flag is False.
        subMF_Index_Get_Tenpo(Nothing)
        subMF_Index_Get_その他名(gdtbCM, 98, Nothing)
        subMF_Index_Get_その他名(gdtbKISETU, 3, Nothing)
        If gblnSizeNameType = False Then
            subMF_Index_Get_その他名(gdtbSIZE, 6, Nothing)
        End If
        If gblnColorNameType = False Then
            subMF_Index_Get_その他名(gdtbCOLOR, 8, Nothing)
        End If

        If mblnUseTenpo = True Then
            cboTenpo_From.DataSource = gdtbTENPO
            cboTenpo_From.DisplayMember = "NM"
            cboTenpo_To.DataSource = gdtbTENPO
            cboTenpo_To.DisplayMember = "NM"

            lblTenpoNM_From.Text = fncGetNM_MyTable(gdtbTENPO, fncCheck_CInt(txtTenpo_From.Text))
            lblTenpoNM_To.Text = fncGetNM_MyTable(gdtbTENPO, fncCheck_CInt(txtTenpo_To.Text))

        End If
        subTANTO_Get(False)

        ' Seeds display slot 8 from the saved operator code; the loop keeps calling subTANTO_Get
        ' while that slot still holds zero or less.
        CntHP.mcntHP_NAME(8) = glngIni担当者.ToString
        Do While CLng(CntHP.mcntHP_NAME(8)) <= 0
            subTANTO_Get(False)
        Loop

        CntHP.mcntHP_Disp()

        sub画面初期化(False)

        ' Index 1 is the default; XmlKindIni overrides it only when non-blank and below 3, so "2"
        ' selects index 2, "5" is ignored, and text Val reads as 0 selects index 0.
        cboData.SelectedIndex = 1

        If Trim(mudtMyIni.XmlKindIni) <> "" And Val(Trim(mudtMyIni.XmlKindIni)) < 3 Then
            cboData.SelectedIndex = Val(Trim(mudtMyIni.XmlKindIni))
        End If

        If gblnASP = True Then
            lblMessage.Text = "F11 検索 で未発行データを抽出して下さい"
        Else
            lblMessage.Text = "F11 検索 で未発行データを抽出、又は F9 手動 でデータを指定して下さい"
        End If
        lblMessage.Refresh()

        cboLayout.Focus()

        ' The whole trimmed command line must equal "/M", so "/M" followed by any other argument
        ' does not start tmrAutoManual.
        If Trim(Command()) = "/M" Then
            tmrAutoManual.Enabled = True
        End If

    End Sub

    '画面終了時
    Private Sub frmDRAMEMEX_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        ' The level is written as a plain integer string; these values must be set before psb共通終了,
        ' and the connection is closed last.
        gobjCommDB.Xml初期設定.Xml担当者 = glngIni担当者.ToString
        gobjCommDB.Xml初期設定.Xml担当Level = Format(gintIni担当Level, "0")
        gobjCommDB.Xml初期設定.XmlCSV_WRITE_PATHLast = gstrIniCSV_WRITE_PATHLast

        gobjCommDB.psb共通終了()

        gobjCommDB.mcnnMate.Close()

    End Sub

    ''' <summary>
    ''' Puts the function keys and their captions back into the pre-search state; F4 and F7 are
    ''' hidden in ASP mode, and F2 appears only when XmlRegistSyohn is "1" outside ASP mode.
    ''' </summary>
    Private Sub sub画面初期化(ByVal blnKeyInit As Boolean)

        With Me
            .BtnClose.Visible = True 'F1
            .btn02.Visible = False 'F2
            .BtnClearCondition.Visible = True 'F3
            .btn04.Visible = Not gblnASP 'F4
            .BtnSelectAll.Visible = False ' F5
            .BtnUnselectAll.Visible = False 'F6
            .btn07.Visible = Not gblnASP 'F7
            ' Select, unselect and print keys stay hidden until a search returns data.
            .BtnTestPrint.Visible = False 'F9
            .BtnSearch.Visible = True 'F11
            .BtnPrint.Visible = False 'F12

            .LabelClose.Visible = True 'F1
            .lbl02.Visible = False 'F2
            .lbl03.Visible = True 'F3
            .lbl04.Visible = Not gblnASP 'F4
            .LabelSelectAll.Visible = False ' F5
            .LabelUnselectAll.Visible = False 'F6
            .lbl07.Visible = Not gblnASP 'F7
            .LabelTestPrint.Visible = False 'F9
            .LabelSearch.Visible = True 'F11
            .LabelPrint.Visible = False 'F12
        End With

        If Trim(mudtMyIni.XmlRegistSyohn) = "1" And gblnASP = False Then
            btn02.Visible = True
            lbl02.Visible = True
        End If

    End Sub

    Private Sub frmDRAMEMEX_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        Dim KeyCode As System.Windows.Forms.Keys = eventArgs.KeyCode

        Select Case KeyCode
            Case System.Windows.Forms.Keys.Up '矢印「↑」キー
                ' Up moves focus backward except from the grid or cboLayout; mblnFlgUpKey is True
                ' only while SelectNextControl runs, so focus handlers can tell a backward move,
                ' and it is reset right after.
                If (Me.ActiveControl Is dgvTAG) = False And (Me.ActiveControl Is cboLayout) = False Then
                    mblnFlgUpKey = True
                    Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
                End If

                mblnFlgUpKey = False

            Case System.Windows.Forms.Keys.Down '矢印「↓」キー
                ' Down moves focus forward except from the grid or cboData.
                If (Me.ActiveControl Is dgvTAG) = False And (Me.ActiveControl Is cboData) = False Then
                    Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
                End If

            Case System.Windows.Forms.Keys.F1 'F1キー
                ' Each key acts only when its button is visible, so keys hidden by sub画面初期化 do
                ' nothing; handlers get Nothing as event args.
                If BtnClose.Visible = True Then btn01_Click(eventSender, Nothing)

            Case System.Windows.Forms.Keys.F2 'F2キー
                If btn02.Visible = True Then btn02_Click(eventSender, Nothing)

            Case System.Windows.Forms.Keys.F3 'F3キー
                If BtnClearCondition.Visible = True Then btn03_Click(eventSender, Nothing)

            Case System.Windows.Forms.Keys.F4 'F4キー
                If btn04.Visible = True Then CallLayoutUtilty()

            Case System.Windows.Forms.Keys.F5 'F5キー
                If BtnSelectAll.Visible = True Then btn05_Click(eventSender, Nothing)

            Case System.Windows.Forms.Keys.F6 'F6キー
                If BtnUnselectAll.Visible = True Then btn06_Click(eventSender, Nothing)

            Case System.Windows.Forms.Keys.F7 'F7キー
                ' F7 is not gated on btn07.Visible and always moves focus to the grid afterwards.
                btn07_Click(eventSender, eventArgs)
                dgvTAG.Focus()

            Case System.Windows.Forms.Keys.F9 'F9キー
                ' F9 and F12 call PrintExecute directly, True for a test print and False for a
                ' real one, exactly as btn09 and btn12 do.
                If BtnTestPrint.Visible = True Then PrintExecute(True)

            Case System.Windows.Forms.Keys.F11 'F11キー
                If BtnSearch.Visible = True Then btn11_Click(eventSender, Nothing)

            Case System.Windows.Forms.Keys.F12 'F12キー
                If BtnPrint.Visible = True Then PrintExecute(False)

        End Select

    End Sub

    ''' <summary>
    ''' Before closing, when not in ASP mode and a search has run, asks whether to delete rows
    ''' marked complete if fncCheckComplete reports any.
    ''' </summary>
    Private Sub btn01_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BtnClose.Click
        Dim strMSG As String
        Dim VbAns As System.Windows.Forms.DialogResult = System.Windows.Forms.DialogResult.No

        If gblnASP = False Then
            If mblnFlagFromTagTR Then
                If fncCheckComplete() Then
                    strMSG = "[ 完了 ] に指定されているデータを削除します。よろしいですか？　"
                    VbAns = MessageBox.Show(strMSG, "確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                End If
            End If
        End If

        ' VbAns starts as No and becomes Yes only through the prompt above, so fncUpdateComplete
        ' runs only after the user agrees; a failure just warns and the form still closes.
        If (gblnASP Or mblnFlagFromTagTR) And VbAns = System.Windows.Forms.DialogResult.Yes Then
            lblMessage.Text = "[ 完了 ] データの削除・・・"
            lblMessage.Refresh()
            Me.Refresh()
            If fncUpdateComplete() = False Then
                strMSG = "[ 完了 ] データの削除に失敗しました。"
                MessageBox.Show(strMSG, "確認", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        End If

        Me.Close()

    End Sub

    Private Sub btn02_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btn02.Click

    End Sub

    Private Sub btn03_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BtnClearCondition.Click

        ' Resets the data kind from settings with the same rule as startup.
        If Trim(mudtMyIni.XmlKindIni) <> "" And Val(Trim(mudtMyIni.XmlKindIni)) < 3 Then
            cboData.SelectedIndex = Val(Trim(mudtMyIni.XmlKindIni))
        End If

        ' When XmlTenpo is 9 the store range is widened to everything: From becomes "0" and To is
        ' filled with 9s up to its MaxLength, e.g. MaxLength 3 gives "999".
        If Val(Trim(mudtMyIni.XmlTenpo)) = 9 Then
            With Me
                .txtTenpo_From.Text = "0"
                .txtTenpo_To.Text = StrDup(.txtTenpo_To.MaxLength, "9")
                .lblTenpoNM_From.Text = ""
                .lblTenpoNM_To.Text = ""
            End With
        End If

        ' Only the flag is set here; whatever reads mblnFlgCancel decides what it cancels.
        mblnFlgCancel = True
        lblMessage.Text = ""
        lblMessage.Refresh()

    End Sub

    Private Sub btn04_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btn04.Click

        CallLayoutUtilty()

    End Sub

    Private Sub btn05_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BtnSelectAll.Click

        subSelectALL()
        lblMessage.Text = ""
        lblMessage.Refresh()

    End Sub

    Private Sub btn06_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BtnUnselectAll.Click

        subUnselectALL()
        lblMessage.Text = ""
        lblMessage.Refresh()

    End Sub

    Private Sub btn07_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btn07.Click

    End Sub

    Private Sub btn09_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BtnTestPrint.Click

        PrintExecute(True)

    End Sub

    Private Sub btn11_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BtnSearch.Click

        ' Set first, so the check below is always met and the close handler will also offer
        ' deletion from now on.
        mblnFlagFromTagTR = True

        Dim strMSG As String
        Dim VbAns As System.Windows.Forms.DialogResult = System.Windows.Forms.DialogResult.No

        If gblnASP = False Then
            If mblnFlagFromTagTR Then
                If fncCheckComplete() Then
                    strMSG = "[ 完了 ] に指定されているデータを削除します。よろしいですか？　"
                    VbAns = MessageBox.Show(strMSG, "確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                End If
            End If
        End If

        ' Same deletion step as on close; it runs before the search so rows that were just removed
        ' do not come back.
        If (gblnASP Or mblnFlagFromTagTR) And VbAns = System.Windows.Forms.DialogResult.Yes Then
            lblMessage.Text = "[ 完了 ] データの削除・・・"
            lblMessage.Refresh()
            Me.Refresh()
            If fncUpdateComplete() = False Then
                strMSG = "[ 完了 ] データの削除に失敗しました。"
                MessageBox.Show(strMSG, "確認", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        End If


        ' On success the keys that need data appear; test print stays hidden in ASP mode.
        If fncFindDispTag() Then
            BtnSelectAll.Visible = True
            BtnUnselectAll.Visible = True
            BtnPrint.Visible = True
            BtnTestPrint.Visible = Not gblnASP

            LabelSelectAll.Visible = True
            LabelUnselectAll.Visible = True
            LabelPrint.Visible = True
            LabelTestPrint.Visible = Not gblnASP

            With dgvTAG
                ' With more than 17 rows (24 - 7) the grid is widened to 980 pixels.
                If .RowCount > (24 - 7) Then
                    .Width = 931 + 49
                End If
                .Focus()
            End With


            lblMessage.Text = "　発行するデータを マウスで選択します。 （ドラッグ 又は ctrl ＋ クリック で個別選択）"
        Else
            lblMessage.Text = "F11 検索 で未発行データを抽出、又は F9 手動 でデータを指定して下さい"
        End If

        lblMessage.Refresh()

    End Sub

    Private Sub btn12_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BtnPrint.Click

        PrintExecute(False)

    End Sub

    ''' <summary>
    ''' Looks up the operator code held in display slot 8. With blnCheck False any registered
    ''' operator is accepted; with True a nonzero stored password must match the one entered in
    ''' gobjPassWord. An unknown operator or a wrong password leaves mblnERR_On True and calls
    ''' fnc検索ByMasterGet with -14. mblnChk_Cancel skips the whole lookup once and is always reset at
    ''' the end.
    ''' </summary>
    Private Sub subTANTO_Get(ByVal blnCheck As Boolean)

        Dim lngTANTO As Long
        Dim strMSG As String

        ' Starts pessimistic; only subTANTO_OK clears the error flag.
        mblnERR_On = True

        If mblnChk_Cancel = False Then
            lngTANTO = CntHP.mcntHP_NAME(8)

            gobjTanto.mintKAISYA = gintIni会社
            gobjTanto.mlngCD = lngTANTO
            Dim blnRet As Boolean = gobjTanto.fncTANTO_Check()
            If blnRet = True Then '担当者データ有り
                If blnCheck = False Then
                    subTANTO_OK(lngTANTO)
                ElseIf gobjTanto.mintPassWord = 0 Then
                    subTANTO_OK(lngTANTO)
                Else
                    gobjPassWord.ShowDialog()
                    If gobjTanto.mintPassWord = gobjPassWord.mintPassWord Then
                        subTANTO_OK(lngTANTO)
                    Else
                        strMSG = "パスワードが違います。担当者入力できません"
                        MessageBox.Show(strMSG, "確認", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        mblnERR_On = True
                        Call fnc検索ByMasterGet(-14, Nothing)
                    End If
                End If
            Else
                CntHP.mcntHP_NAME(9) = "担当者未登録"
                mblnERR_On = True
                Call fnc検索ByMasterGet(-14, Nothing)
            End If
        End If

        CntHP.mcntHP_Disp()

        mblnChk_Cancel = False

    End Sub

    ''' <summary>
    ''' Zero-pads the code to five digits, e.g. 42 becomes "00042", and stores the operator and
    ''' level in the globals that are saved on close.
    ''' </summary>
    Private Sub subTANTO_OK(ByVal lngTANTO As Long)

        CntHP.mcntHP_NAME(8) = Format(lngTANTO, "00000")
        CntHP.mcntHP_NAME(9) = gobjTanto.mstrTANTO_Name
        glngIni担当者 = lngTANTO
        gintIni担当Level = gobjTanto.mintLevel
        mblnERR_On = False

    End Sub

    ''' <summary>
    ''' Runs the query from fncMakePrintSQL(0) into gdtbPrint. A count of 0 shows a message and
    ''' returns False, a negative count returns False silently, and a positive count goes on to fill
    ''' name columns and bind the table to dgvTAG.
    ''' </summary>
    Private Function fncFindDispTag() As Boolean

        Dim strSQL As String
        Dim intRC As Integer
        Dim strMSG As String

        strSQL = fncMakePrintSQL(0)
        intRC = -1
        strMSG = ""

        lblMessage.Text = " タグ発行データを抽出中・・・"
        lblMessage.Refresh()

        ProgressBar1.Maximum = 100
        ProgressBar1.Value = 0

        ' The table is created once and reused by later searches.
        If gdtbPrint Is Nothing Then
            gdtbPrint = New DataTable
        End If

        intRC = gobjTag.FncSQL_DataTable_EXEC(strSQL, gdtbPrint)

        If intRC = 0 Then
            strMSG = "発行するタグデータはありません。"
            MessageBox.Show(strMSG, "確認", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        ElseIf intRC < 0 Then
            Return False
        End If

        ' Read-only is cleared on every column so the assignments below do not throw on columns
        ' the query returned as read-only.
        For Each clmItem As DataColumn In gdtbPrint.Columns
            clmItem.ReadOnly = False
        Next

        Dim Rows As DataRow
        For Each Rows In gdtbPrint.Rows

            ' A CM code of 0 or less gives empty text instead of a lookup.
            If CInt(Rows("CM1_CD")) > 0 Then
                Rows("CM1") = fncGetNM_MyTable(gdtbCM, Rows("CM1_CD"))
            Else
                Rows("CM1") = ""
            End If
            If CInt(Rows("CM2_CD")) > 0 Then
                Rows("CM2") = fncGetNM_MyTable(gdtbCM, Rows("CM2_CD"))
            Else
                Rows("CM2") = ""
            End If
            Rows("KISETU_NM") = fncGetNM_MyTable(gdtbKISETU, Rows("KISETU"))

            If gblnSizeALL = True Then
                ' SIZE_ALL is filled only when gblnSizeALL is set; otherwise the column keeps what
                ' the query returned.
                Rows("SIZE_ALL") = Get_AllSize(Rows("SIIRE").ToString, Rows("HINBAN").ToString)
            End If

            ' CInt rounds to even on halves, so 2.5 becomes 2 and 3.5 becomes 4; the stored value
            ' then follows the column's data type.
            Rows("MAISUU") = CInt(Rows("MAISUU"))
            Rows("KOSU") = CInt(Rows("KOSU"))
            Rows("UKIN") = CInt(Rows("UKIN"))
            Rows("UKINS") = CInt(Rows("UKINS"))
            Rows("DKIN") = CInt(Rows("DKIN"))
            Rows("DKINS") = CInt(Rows("DKINS"))
            Rows("TEIKA") = CInt(Rows("TEIKA"))

        Next

        ' Shows the count returned by the query call with thousands separators, e.g. 1234 becomes
        ' "1,234".
        lbl抽出件数.Text = intRC.ToString("#,##0")
        With dgvTAG
            .DataSource = gdtbPrint
        End With
        dgvTAG.Refresh()

        Return True

    End Function


End Class
