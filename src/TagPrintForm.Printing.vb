' Builds the tag query, runs master lookups, and sends the selected rows of dgvTAG either to a
' DR300 label printer or, when gblnASP is set, to a tab-separated data file on the client drive.
' It also sets up the header, function keys, grid, layout list and printer list. Both output paths
' call CheckPrint first, walk dgvTAG by row index, act only on rows whose Selected is True, and
' set each finished row's Complete cell. The layout combo filled by SetLayoutFiles is used twice:
' its leading number becomes the LABELNO filter in the query, and its file name picks the DR300
' layout. Because the grid uses full-row selection, a row's Selected flag is what marks it for
' output.
Partial Public Class TagPrintForm
    Inherits System.Windows.Forms.Form

#Region "SQL生成"


    ''' <summary>
    ''' Returns one SELECT on TAGTR, written for the dialect chosen by XmlDB接続設定. Values 0 and 1 use
    ''' NVL; values 2 and 3 use COALESCE and cast the JAN and placeholder code columns to NUMERIC.
    ''' Any other value gives an empty string. Both branches return the same column aliases in the
    ''' same order. CD2, JAN2_UKIN and Complete come back as constant 0, and the name columns come
    ''' back as space literals; CreateExecute later overwrites CD2, JAN2_UKIN and Complete in the
    ''' grid. intDummy is added to the company code.
    ''' </summary>
    Private Function fncMakePrintSQL(Optional ByVal intDummy As Integer = 0) As String

        Dim strSQL出力 As String = ""                      'タグ情報作成用
        Dim intpos As Integer = 0
        ' The index picks an entry of strDocKind for the DENPNO filter. For example, index 2 adds
        ' "DENPNO = 38". An index outside 0 to 3, such as -1 when nothing is chosen, adds no
        ' DENPNO filter.
        Dim intDocKind As Integer = cboData.SelectedIndex   '伝票種別
        Dim strDocKind() As String = {"33", "36", "38", "10"}

        If cboLayout.SelectedItem Is Nothing = False Then
            ' Layout items carry two leading spaces (see SetLayoutFiles). Trim removes them, and
            ' Val reads only the leading number. For example, "  3_A.mllay" gives 3. A name with
            ' no leading digits gives 0, which leaves out the LABELNO filter below.
            intpos = CInt(Val(Trim(cboLayout.SelectedItem.ToString)))
        End If

        Select Case gobjCommDB.Xml初期設定.XmlDB接続設定
            Case 0, 1

                strSQL出力 = strSQL出力 & " SELECT "
                strSQL出力 = strSQL出力 & "   NVL(KOSU    ,0 ) AS MAISUU  "           '枚数        

                strSQL出力 = strSQL出力 & "  ,NVL(HINBAN  ,'               ' ) AS HINBAN"           '品番
                strSQL出力 = strSQL出力 & "  ,NVL(S_DATE  ,0 ) AS S_DATE  "
                strSQL出力 = strSQL出力 & "  ,NVL(JAN     ,0 ) AS CD      "           ''02 JAN             (数値変換) /
                strSQL出力 = strSQL出力 & "  ,NVL(JANNM   ,'                                                  ' ) AS NM "          '商品名
                strSQL出力 = strSQL出力 & "  ,NVL(COLONM  ,'               ' ) AS COLOR_NM"
                strSQL出力 = strSQL出力 & "  ,NVL(SIZENM  ,'               ' ) AS SIZE_NM"
                strSQL出力 = strSQL出力 & "  ,NVL(UKINS   ,0 ) AS UKINS   "          ' 売上金額小数
                strSQL出力 = strSQL出力 & "  ,NVL(UKIN    ,0 ) AS UKIN    "          ''03 売上金額        (数値変換) /
                strSQL出力 = strSQL出力 & "  ,0 AS Complete "     '完了

                strSQL出力 = strSQL出力 & "  ,NVL(DKINS   ,0 ) AS DKINS   "
                strSQL出力 = strSQL出力 & "  ,NVL(DKIN    ,0 ) AS DKIN    "

                strSQL出力 = strSQL出力 & "  ,NVL(TEIKA   ,0 ) AS TEIKA   "          '定価
                strSQL出力 = strSQL出力 & "  ,NVL(BUMON   ,0 ) AS BUMON   "          '部門コード
                strSQL出力 = strSQL出力 & "  ,NVL(BUMONNM ,' ' ) AS BUMON_NM"
                strSQL出力 = strSQL出力 & "  ,' ' AS SIIRE_NM  "           '仕入先名称
                strSQL出力 = strSQL出力 & "  ,NVL(HINKUBNNM  ,'                               ' ) AS MAKER_NM"           '品区分名称

                strSQL出力 = strSQL出力 & "  ,NVL(TENPO  ,0 ) AS TENPO "     '店舗
                strSQL出力 = strSQL出力 & "  ,NVL(DENPNO ,0 ) AS DENPNO "    '伝票NO
                strSQL出力 = strSQL出力 & "  ,NVL(KUBN   ,0 ) AS KUBN  "     '識別区分
                strSQL出力 = strSQL出力 & "  ,NVL(SIIRE  ,0 ) AS SIIRE "     '仕入先
                strSQL出力 = strSQL出力 & "  ,NVL(MAKER  ,0 ) AS MAKER "     '品区分
                strSQL出力 = strSQL出力 & "  ,NVL(DENP   ,0 ) AS DENP  "     '伝票日
                strSQL出力 = strSQL出力 & "  ,NVL(SEQ    ,0 ) AS SEQ  "      '連番
                strSQL出力 = strSQL出力 & "  ,NVL(GYO    ,0 ) AS GYO  "      '行
                strSQL出力 = strSQL出力 & "  ,NVL(MGYO   ,0 ) AS MGYO  "     '明細行数

                strSQL出力 = strSQL出力 & "  ,0 AS CD2  "                      '部門＋金額

                strSQL出力 = strSQL出力 & "  ,NVL(COLONO, 0) AS COLONO "          '色番
                strSQL出力 = strSQL出力 & "  ,NVL(CM1, 0) AS CM1_CD "      'サブクラス１
                strSQL出力 = strSQL出力 & "  ,NVL(CM2, 0) AS CM2_CD "      'サブクラス2

                strSQL出力 = strSQL出力 & "  ,'                     ' AS CM1 "        'サブ０１
                strSQL出力 = strSQL出力 & "  ,'                     ' AS CM2 "        'サブ０２            

                strSQL出力 = strSQL出力 & "  ,NVL(ITAK, 0)   AS ITAK   "     '委託区分
                strSQL出力 = strSQL出力 & "  ,NVL(NDATE, 0)  AS NDATE "    '入荷期日
                strSQL出力 = strSQL出力 & "  ,NVL(KISETU, 0) AS KISETU "    '季節

                strSQL出力 = strSQL出力 & "  ,0 AS JAN2_UKIN  "            '2段目JANコード金額（売上金額）

                strSQL出力 = strSQL出力 & "  ,NVL(SIZENO, 0) AS SIZENO "    'サイズ区分
                strSQL出力 = strSQL出力 & "  ,NVL(TANTO,  0) AS TANTO  "    '担当者コード

                strSQL出力 = strSQL出力 & "  ,'               ' AS KISETU_NM"     '季節名称
                strSQL出力 = strSQL出力 & "  ,'                                                     ' AS SIZE_ALL"      'サイズ表示区分

                strSQL出力 = strSQL出力 & "  ,NVL(MEMO1,' ') AS MEMO1  "   'メモ1
                strSQL出力 = strSQL出力 & "  ,NVL(MEMO2,' ') AS MEMO2  "   'メモ2
                strSQL出力 = strSQL出力 & "  ,NVL(HKOSU, 0 ) AS  KOSU  "   '端末枚数

                strSQL出力 = strSQL出力 & " FROM TAGTR"

                strSQL出力 = strSQL出力 & " WHERE "

                strSQL出力 = strSQL出力 & "      KAISYA  = " & CStr(gintIni会社 + intDummy)
                ' The check box flips the query between rows with a nonzero HDATE and rows with
                ' HDATE equal to 0. The two sets never overlap.
                If chkDelPrint.Checked = True Then
                    strSQL出力 = strSQL出力 & "  AND HDATE  > 0 "
                Else
                    strSQL出力 = strSQL出力 & "  AND HDATE  = 0 "
                End If
                ' VB's And evaluates both sides; that is harmless here because both are plain
                ' comparisons. The label-number filter applies only to the first two document
                ' kinds, and only when the layout name starts with a positive number.
                If intDocKind < 2 And intpos > 0 Then     '全件印刷以外
                    strSQL出力 = strSQL出力 & "  AND LABELNO = " & intpos.ToString
                End If

                If 0 <= intDocKind And
                   intDocKind <= 3 Then
                    strSQL出力 = strSQL出力 & "  AND DENPNO  =  " & strDocKind(intDocKind)
                End If

                ' Val of an empty or non-numeric box is 0, so an empty To field gives BETWEEN x
                ' AND 0, which matches nothing unless x is 0. The supplier fields bound the MAKER
                ' column, or SIIRE when they hold supplier codes. Only numbers reach the SQL text
                ' here, never quotes.
                strSQL出力 = strSQL出力 & "  AND " & IIf(gstrMakerSiire = C_SIIRE, "SIIRE", "MAKER").ToString & " BETWEEN  " & CStr(Val(txtSiire_From.Text)) & " AND " & CStr(Val(txtSiire_To.Text))
                If Trim(txt品番.Text) <> "" Then
                    ' Single quotes in the item-number text are doubled so they stay inside the
                    ' literal. For example, AB'1 becomes LIKE '%AB''1%'. The match is a substring
                    ' match on either side.
                    strSQL出力 = strSQL出力 & "  AND HINBAN LIKE '%" & Replace(Trim(txt品番.Text), "'", "''") & "%'"
                End If
                If mblnUseTenpo Then
                    ' The store range is added only when mblnUseTenpo is set. As with the supplier
                    ' range, an empty To box becomes 0.
                    strSQL出力 = strSQL出力 & "  AND TENPO BETWEEN  " & CStr(Val(txtTenpo_From.Text)) & " AND " & CStr(Val(txtTenpo_To.Text))
                End If

                ' This branch also sorts on S_DATE before SEQ and GYO; the COALESCE branch sorts
                ' on DENPNO, SEQ, GYO only. Switching the connection setting can therefore change
                ' the row order shown.
                strSQL出力 = strSQL出力 & " ORDER BY DENPNO, S_DATE, SEQ, GYO "
            Case 2, 3

                strSQL出力 = strSQL出力 & " SELECT "
                strSQL出力 = strSQL出力 & "   COALESCE(KOSU    ,0 ) AS MAISUU  "           '枚数          

                strSQL出力 = strSQL出力 & "  ,COALESCE(HINBAN  ,'               ' ) AS HINBAN"           '品番
                strSQL出力 = strSQL出力 & "  ,COALESCE(S_DATE  ,0 ) AS S_DATE  "
                ' The JAN value is cast to NUMERIC so CD comes back as a number in this dialect as
                ' well.
                strSQL出力 = strSQL出力 & "  ,CAST( COALESCE(JAN     ,0 ) AS NUMERIC ) AS CD      "           ''02 JAN             (数値変換) /
                strSQL出力 = strSQL出力 & "  ,COALESCE(JANNM   ,'                                                  ' ) AS NM "          '商品名
                strSQL出力 = strSQL出力 & "  ,COALESCE(COLONM  ,'               ' ) AS COLOR_NM"
                strSQL出力 = strSQL出力 & "  ,COALESCE(SIZENM  ,'               ' ) AS SIZE_NM"
                strSQL出力 = strSQL出力 & "  ,COALESCE(UKINS   ,0 ) AS UKINS   "          ' 売上金額小数
                strSQL出力 = strSQL出力 & "  ,COALESCE(UKIN    ,0 ) AS UKIN    "          ''03 売上金額        (数値変換) /
                strSQL出力 = strSQL出力 & "  ,0 AS Complete "     '完了

                strSQL出力 = strSQL出力 & "  ,COALESCE(DKINS   ,0 ) AS DKINS   "
                strSQL出力 = strSQL出力 & "  ,COALESCE(DKIN    ,0 ) AS DKIN    "

                strSQL出力 = strSQL出力 & "  ,COALESCE(TEIKA   ,0 ) AS TEIKA   "          '定価
                strSQL出力 = strSQL出力 & "  ,COALESCE(BUMON   ,0 ) AS BUMON   "          '部門コード
                strSQL出力 = strSQL出力 & "  ,COALESCE(BUMONNM ,' ' ) AS BUMON_NM"
                strSQL出力 = strSQL出力 & "  ,' ' AS SIIRE_NM  "           '仕入先名称
                strSQL出力 = strSQL出力 & "  ,COALESCE(HINKUBNNM  ,'                               ' ) AS MAKER_NM"           '品区分名称

                strSQL出力 = strSQL出力 & "  ,COALESCE(TENPO  ,0 ) AS TENPO "     '店舗
                strSQL出力 = strSQL出力 & "  ,COALESCE(DENPNO ,0 ) AS DENPNO "    '伝票NO
                strSQL出力 = strSQL出力 & "  ,COALESCE(KUBN   ,0 ) AS KUBN  "     '識別区分
                strSQL出力 = strSQL出力 & "  ,COALESCE(SIIRE  ,0 ) AS SIIRE "     '仕入先
                strSQL出力 = strSQL出力 & "  ,COALESCE(MAKER  ,0 ) AS MAKER "     '品区分
                strSQL出力 = strSQL出力 & "  ,COALESCE(DENP   ,0 ) AS DENP  "     '伝票日
                strSQL出力 = strSQL出力 & "  ,COALESCE(SEQ    ,0 ) AS SEQ  "      '連番
                strSQL出力 = strSQL出力 & "  ,COALESCE(GYO    ,0 ) AS GYO  "      '行
                strSQL出力 = strSQL出力 & "  ,COALESCE(MGYO   ,0 ) AS MGYO  "     '明細行数

                strSQL出力 = strSQL出力 & "  ,CAST( 0 AS NUMERIC ) AS CD2  "                      '部門＋金額

                strSQL出力 = strSQL出力 & "  ,COALESCE(COLONO, 0) AS COLONO "          '色番

                strSQL出力 = strSQL出力 & "  ,COALESCE(CM1, 0) AS CM1_CD "      'サブクラス１
                strSQL出力 = strSQL出力 & "  ,COALESCE(CM2, 0) AS CM2_CD "      'サブクラス2

                strSQL出力 = strSQL出力 & "  ,'                     ' AS CM1 "        'サブ０１
                strSQL出力 = strSQL出力 & "  ,'                     ' AS CM2 "        'サブ０２            

                strSQL出力 = strSQL出力 & "  ,COALESCE(ITAK, 0)   AS ITAK   "     '委託区分
                strSQL出力 = strSQL出力 & "  ,COALESCE(NDATE, 0)  AS NDATE "    '入荷期日
                strSQL出力 = strSQL出力 & "  ,COALESCE(KISETU, 0) AS KISETU "    '季節

                strSQL出力 = strSQL出力 & "  ,CAST( 0 AS NUMERIC ) AS JAN2_UKIN  "            '2段目JANコード金額（売上金額）

                strSQL出力 = strSQL出力 & "  ,COALESCE(SIZENO, 0) AS SIZENO "    'サイズ区分
                strSQL出力 = strSQL出力 & "  ,COALESCE(TANTO,  0) AS TANTO  "    '担当者コード


                strSQL出力 = strSQL出力 & "  ,'               ' AS KISETU_NM"        '季節名称
                strSQL出力 = strSQL出力 & "  ,'                                                     ' AS SIZE_ALL"       'サイズ表示区分

                strSQL出力 = strSQL出力 & "  ,COALESCE(MEMO1,' ') AS MEMO1  "    'メモ1
                strSQL出力 = strSQL出力 & "  ,COALESCE(MEMO2,' ') AS MEMO2  "    'メモ2
                strSQL出力 = strSQL出力 & "  ,COALESCE(HKOSU, 0 ) AS KOSU  "    '端末枚数

                strSQL出力 = strSQL出力 & " FROM TAGTR"

                strSQL出力 = strSQL出力 & " WHERE "

                strSQL出力 = strSQL出力 & "      KAISYA  = " & CStr(gintIni会社 + intDummy)
                If chkDelPrint.Checked = True Then
                    strSQL出力 = strSQL出力 & "  AND HDATE  > 0 "
                Else
                    strSQL出力 = strSQL出力 & "  AND HDATE  = 0 "
                End If

                If intDocKind < 2 And intpos > 0 Then     '全件印刷以外
                    strSQL出力 = strSQL出力 & "  AND LABELNO = " & intpos.ToString
                End If

                If 0 <= intDocKind And
                   intDocKind <= 3 Then
                    strSQL出力 = strSQL出力 & "  AND DENPNO  =  " & strDocKind(intDocKind)
                End If

                ' Same numeric range filter as in the NVL branch; Val keeps quotes out of the SQL
                ' text.
                strSQL出力 = strSQL出力 & "  AND " & IIf(gstrMakerSiire = C_SIIRE, "SIIRE", "MAKER").ToString & " BETWEEN  " & CStr(Val(txtSiire_From.Text)) & " AND " & CStr(Val(txtSiire_To.Text))
                If Trim(txt品番.Text) <> "" Then
                    strSQL出力 = strSQL出力 & "  AND HINBAN LIKE '%" & Replace(Trim(txt品番.Text), "'", "''") & "%'"
                End If
                If mblnUseTenpo Then
                    strSQL出力 = strSQL出力 & "  AND TENPO BETWEEN  " & CStr(Val(txtTenpo_From.Text)) & " AND " & CStr(Val(txtTenpo_To.Text))
                End If

                strSQL出力 = strSQL出力 & " ORDER BY DENPNO, SEQ, GYO "
        End Select

        ' The full SQL text is written to the log, prefixed with the form type and method name,
        ' before it is returned.
        gobjCommDB.psbログ出力(Me.GetType.Name & "_" & System.Reflection.MethodBase.GetCurrentMethod().Name & "," & strSQL出力)
        Return strSQL出力

    End Function

    ''' <summary>
    ''' Opens the shared gFrmMs_Get dialog for master intMaster and returns the chosen code, or -1
    ''' when nothing is chosen. A negative intMaster selects the same master as its absolute value,
    ''' but the sign is kept for the follow-up step. When lblNM is given, it receives the chosen
    ''' name with trailing spaces trimmed.
    ''' </summary>
    Private Function fnc検索ByMasterGet(intMaster As Integer, Optional lblNM As Label = Nothing) As Long

        Dim lngRETURN As Long = -1                  '戻り値

        With gFrmMs_Get
            ' gFrmMs_Get is one shared form, so both condition sets are cleared first. Without
            ' this, a range set by an earlier lookup would carry over into this one.
            .mblnInCond1_Flag = False
            .mstrInCond1_Name = ""
            .mlngInCond1_From = 0
            .mlngInCond1_To = 0
            .mblnInCond2_Flag = False
            .mstrInCond2_Name = ""
            .mlngInCond2_From = 0
            .mlngInCond2_To = 0


            If intMaster < 0 Then       '出力選択画面で区分に応じたフォーカス制御
                .mintInMaster = intMaster * -1
            Else
                .mintInMaster = intMaster
            End If
            .mintInKaisya = gintIni会社           '会社コード

            ' Only masters 3, 5, 8 and 31 get a first condition with a fixed range, such as 0 to
            ' 999 for stores. Any other master opens with no conditions, and its height stays
            ' unchanged.
            Select Case .mintInMaster           'マスタによって条件項目をセット
                Case 3              '店舗マスタ
                    .mblnInCond1_Flag = True
                    .mstrInCond1_Name = "店舗:"
                    .mlngInCond1_From = 0
                    .mlngInCond1_To = 999

                Case 5              '部門マスタ
                    .mblnInCond1_Flag = True
                    .mstrInCond1_Name = "部門:"
                    .mlngInCond1_From = 0
                    .mlngInCond1_To = 9999
                Case 8
                    .mblnInCond1_Flag = True
                    .mstrInCond1_Name = "ブランド:"
                    .mlngInCond1_From = 1
                    .mlngInCond1_To = 999999
                Case 31
                    .mblnInCond1_Flag = True
                    .mstrInCond1_Name = "仕入事業部:"
                    .mlngInCond1_From = 1
                    .mlngInCond1_To = 999999
            End Select

            If .mblnInCond1_Flag = True Then           '値あり？
                ' The dialog is made taller when a condition is shown. Condition 2 is cleared
                ' above and is not set in this method.
                .Height = 500
                If .mblnInCond2_Flag = True Then
                    .Height = 525
                End If
            End If

        End With

        ' mblnChk_Cancel is held True only while the modal dialog is open, and cleared as soon as
        ' it returns.
        mblnChk_Cancel = True                   'キャンセル不可判定フラグON
        gFrmMs_Get.ShowDialog()                 '送り出し画面モーダル表示
        mblnChk_Cancel = False                  'キャンセル不可判定フラグOFF

        With gFrmMs_Get
            If .mblnOutFlag = True Then         '選択あり

                ' This switch uses the original signed value. For example, -14 opens master 14;
                ' after a choice, it writes the code into header slot 8 (the person-in-charge
                ' value set in subInit_HeadPanel) and calls subTANTO_Get(True). Master 5 does
                ' nothing here. Any other master moves focus to the next control.
                Select Case intMaster
                    Case -14
                        CntHP.mcntHP_NAME(8) = .mlngOutCD.ToString

                        Call subTANTO_Get(True)
                    Case 5
                    Case Else
                        Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
                End Select

                lngRETURN = .mlngOutCD
                If lblNM Is Nothing = False Then
                    lblNM.Text = .mstrOutNM.TrimEnd
                End If
            End If


        End With

        Return lngRETURN
    End Function
#End Region

#Region "印刷処理"
    Public Sub PrintExecute(Optional ByVal blnTestPrint As Boolean = False)

        ' With gblnASP a data file is made; otherwise only the DR300 has print code.
        If gblnASP Then
            Call CreateExecute()
            Return
        End If

        ' The printer name must equal DR300 exactly; for any other name, nothing is printed.
        If cboPrinter.Text = "DR300" Then
            Call DR300Execute(blnTestPrint)
        End If

    End Sub
#End Region

#Region "印刷処理（DR300）"
    ''' <summary>
    ''' Prints each selected row on the DR300 through one LabelPrinter made on the chosen layout,
    ''' with the row's copies, and marks the printed rows complete.
    ''' </summary>
    Private Sub DR300Execute(ByVal blnTestPrint As Boolean)

        ' One LabelPrinter is built on MLmeControl after its LayoutFile is set, and it is reused
        ' for every selected row.
        Dim DR300 As LabelPrinter
        Dim bytSend() As Byte = Nothing
        Dim strMessage As String = ""

        If CheckPrint(False, blnTestPrint) = False Then  '印刷中止の場合
            Exit Sub
        End If

        ' Trim removes the two leading spaces that SetLayoutFiles adds to each item, giving the
        ' real file name. CheckPrint has already confirmed that a layout is selected.
        MLmeControl.LayoutFile = Application.StartupPath & C_DIR_LABEL & "\" & Trim(cboLayout.SelectedItem.ToString)
        DR300 = New LabelPrinter(MLmeControl)
        DR300.gblnNotKanma = gblnNotKanma

        ' The baud rate and timeout are read with Val, so text that is not numeric becomes 0. A
        ' nonzero result from PortOpen ends the method with no message.
        If DR300.PortOpen(mudtDR300.XmlPort, CInt(Val(mudtDR300.XmlBaudRate)), CInt(Val(mudtDR300.XmlTimeOut))) <> 0 Then
            Exit Sub
        End If

        ' A result of 0 means the field settings could not be loaded. The loop is skipped, but the
        ' port is still closed below.
        If DR300.Set_FieldParam() = 0 Then
            strMessage = "印字項目の設定ファイル(" & C_DR300_FIELD & ")が在りません。 処理を中止します。"
        Else
            For intColpos As Integer = 0 To dgvTAG.RowCount - 1
                If dgvTAG.Rows(intColpos).Selected = True Then
                    ' Media settings are loaded again into bytSend for each row before that row's
                    ' field data is added.
                    If DR300.Set_MediaParam(bytSend) = False Then
                        strMessage = "用紙の設定ファイル(" & C_DR300_MEDIA & ")が在りません。 処理を中止します。"
                        Exit For
                    End If
                    ' Messages report rows counted from 1, so grid index 4 appears as row 5.
                    If DR300.Set_FieldParamData(dgvTAG.Rows(intColpos).Cells, bytSend) <> 0 Then
                        strMessage = (intColpos + 1).ToString & "行目のタグデータの作成に失敗しました。 処理を中止します。"
                        Exit For
                    End If
                    ' The row's MAISUU cell gives the number of copies. A print failure stops the
                    ' loop without a message, and that row is not marked complete. Rows already
                    ' printed keep their Complete mark.
                    If DR300.Print(bytSend, CInt(dgvTAG.Rows(intColpos).Cells("MAISUU").Value)) <> 0 Then Exit For
                    dgvTAG.Rows(intColpos).Cells("Complete").Value = True
                End If
            Next
        End If
        ' PortClose runs after the loop on every path that leaves through Exit For or normal
        ' completion, and before any warning is shown.
        DR300.PortClose()

        If strMessage <> "" Then
            MessageBox.Show(strMessage, "確認", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If

    End Sub
#End Region

#Region "帳票作成処理（データファイル作成）"
    ''' <summary>
    ''' Writes each selected row as one tab-separated line to the client data file. Along the way it
    ''' computes the two second-row barcode values, stores them in the CD2 and JAN2_UKIN cells, and
    ''' marks the row complete. The first failing row stops the run; lines and Complete marks from
    ''' earlier rows stay in place. blnTestPrint only suppresses the confirmation in CheckPrint.
    ''' </summary>
    Public Sub CreateExecute(Optional ByVal blnTestPrint As Boolean = False)

        Dim UKinS As Decimal
        Dim BUMON As Integer
        Dim intColpos As Integer                'コレクション参照用
        Dim strMessage As String = ""               'メッセージ表示用
        Dim strLineData As String = ""              'タグデータ1行
        Dim strWork As String = ""
        Dim bytResult As Integer
        Dim lngJAN2 As Long                     'JANコード部門＋金額
        Dim intCol As Integer
        Dim gyo As Integer

        'クライアント側ドライブ存在チェック
        If CheckClientDir("処理を中止します。") = False Then
            Exit Sub
        End If

        If CheckPrint(False, blnTestPrint) = False Then  '印刷中止の場合

            Exit Sub
        End If

        ' The print key and its label stay hidden while the file is being written, and are shown
        ' again after the loop on every path.
        BtnPrint.Visible = False
        LabelPrint.Visible = False

        Me.Cursor = Cursors.WaitCursor
        lblMessage.Text = " タグのデータファイル作成中・・・"
        With ProgressBar1
            .Maximum = dgvTAG.RowCount
            .Value = 0
            .Refresh()
        End With

        mblnFlgCancel = False       'キャンセルフラグOFF
        For intColpos = 0 To (dgvTAG.RowCount - 1)


            '選択を行っているもののみ実行する
            If dgvTAG.Rows(intColpos).Selected = True Then

                BUMON = dgvTAG.Rows(intColpos).Cells("BUMON").Value
                ' CInt rounds UKINS to a whole number before it is passed to MakeJAN2 with the
                ' department code.
                UKinS = CInt(dgvTAG.Rows(intColpos).Cells("UKINS").Value)
                lngJAN2 = MakeJAN2(BUMON, UKinS)

                ' A negative result means the barcode could not be built. When gintJan2Hedda is
                ' 99, the negative value does not stop the run and is stored in CD2 as it is.
                If lngJAN2 < 0 And gintJan2Hedda <> 99 Then

                    gyo = intColpos + 1
                    strMessage = gyo.ToString & "行目の２段目バーコードの作成失敗" & vbCrLf &
                                      "部門コード 又は 税込売価 の桁数が不正です。" & vbCrLf &
                                      "    処理を中止します。  "
                    MessageBox.Show(strMessage, "確認", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit For
                End If

                dgvTAG.Rows(intColpos).Cells("CD2").Value = lngJAN2

                ' When gintJan2_UKIN is 1, the second code is built from UKIN alone through
                ' MakeJAN2_10; otherwise it uses the department code with UKIN, like CD2.
                If gintJan2_UKIN = 1 Then
                    lngJAN2 = MakeJAN2_10(CInt(dgvTAG.Rows(intColpos).Cells("UKIN").Value))
                Else
                    lngJAN2 = MakeJAN2(BUMON, CInt(dgvTAG.Rows(intColpos).Cells("UKIN").Value))
                End If

                If lngJAN2 < 0 And gintJan2Hedda <> 99 Then

                    gyo = intColpos + 1
                    strMessage = gyo.ToString & "行目の２段目バーコードの作成失敗" & vbCrLf &
                                          "部門コード 又は 税抜売価 の桁数が不正です。" & vbCrLf &
                                          "    処理を中止します。  "
                    MessageBox.Show(strMessage, "確認", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit For
                End If

                dgvTAG.Rows(intColpos).Cells("JAN2_UKIN").Value = lngJAN2


                strLineData = ""

                With dgvTAG.Rows(intColpos).Cells
                    ' The first 32 cells are read by position, not by name, so the grid's column
                    ' order defines the file layout. An empty value is written as a single space,
                    ' and every field, including the last, is followed by a tab.
                    For intCol = 0 To 31

                        strWork = .Item(intCol).Value
                        If strWork.Length = 0 Then
                            strLineData = strLineData & " " & vbTab
                        Else
                            strLineData = strLineData & strWork & vbTab
                        End If
                    Next
                End With

                ' Each row is appended as soon as it is built, so a failure on a later row leaves
                ' the earlier lines in the file.
                bytResult = AppendLabelDat(strLineData)
                If bytResult <> 0 Then
                    strMessage = "タグデータの作成に失敗しました。 " & vbCrLf &
                                 "      処理を中止します"
                    MessageBox.Show(strMessage, "確認", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit For

                End If

                dgvTAG.Rows(intColpos).Cells("Complete").Value = True
            End If

            ' The cancel flag is checked after every row, selected or not. A cancel leaves
            ' strMessage empty, but the success text is still held back below.
            If mblnFlgCancel = True Then Exit For           'キャンセルならNext-Rにはいかない

            With Me.ProgressBar1
                .Value = intColpos + 1
                .Refresh()
            End With
            ' DoEvents processes pending window messages between rows, so the progress bar
            ' repaints and UI events can run during the loop.
            My.Application.DoEvents()

        Next intColpos


        ' The file is reported as made only when no row failed and no cancel stopped the loop.
        If strMessage = "" And mblnFlgCancel = False Then
            lblMessage.Text = " タグのﾃﾞｰﾀﾌｧｲﾙを作成しました。印刷ﾌﾟﾛｸﾞﾗﾑ (TS0310P) で印刷して下さい。"
        Else
            lblMessage.Text = ""
        End If
        lblMessage.Refresh()
        BtnPrint.Visible = True
        LabelPrint.Visible = True
        Me.Cursor = Cursors.Default             'マウスポインター戻し

    End Sub

#End Region

#Region "LabelData ファイルの作成"
    ''' <summary>
    ''' Appends one line plus CRLF to a fixed file under the Remote Desktop client share;
    ''' WriteAllText with append True creates the file when it is missing. It returns 0 on success
    ''' and -1 for any exception, such as the share being unavailable.
    ''' </summary>
    Private Function AppendLabelDat(ByVal str1Line As String) As Integer
        Dim stlFileName As String = "\\tsclient\c\MATE\Label\YA0310Tag.Dat"

        Try
            My.Computer.FileSystem.WriteAllText(stlFileName, str1Line & vbCrLf, True)
        Catch ex As Exception
            Return -1
        End Try

        Return 0

    End Function
#End Region

#Region "印刷開始チェック"
    ''' <summary>
    ''' Returns False, after a warning, when the run must not go on. The layout and printer checks
    ''' are skipped in ASP mode. blnManual returns True right after those two checks, so the
    ''' selection check and the confirmation prompt are skipped. The Yes/No prompt appears only when
    ''' gblnIni実行chk is set and this is not a test print; its wording depends on gblnASP.
    ''' </summary>
    Public Function CheckPrint(ByVal blnManual As Boolean, Optional ByVal blnTestPrint As Boolean = False) As Boolean

        Dim strMessage As String = ""
        Dim msgBresult As DialogResult

        If gblnASP = False AndAlso cboLayout.SelectedIndex < 0 Then             'レイアウトがない場合強制的に中止
            strMessage = "レイアウトファイルが在りません、Ｆ４ レイアウト編集で レイアウトを作成して下さい。"
            MessageBox.Show(strMessage, "確認", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False
        End If

        If gblnASP = False AndAlso cboPrinter.SelectedIndex < 0 Then            'プリンター指定がない場合強制的に中止
            strMessage = "プリンターが在りません、プリンタドライバーを確認して下さい。"
            MessageBox.Show(strMessage, "確認", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False

        End If

        If blnManual Then
            Return True
        End If

        ' SelectedRows counts whole rows, which matches the full-row selection set in
        ' subSet_MrsPropaty.
        If dgvTAG.SelectedRows.Count = 0 Then
            strMessage = "印刷する行が選択されていません。 処理を中止します。"
            'メッセージで制御
            msgBresult = MessageBox.Show(strMessage, "確認", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False
        End If

        If gblnIni実行chk And blnTestPrint = False Then
            If gblnASP Then
                strMessage = "選択されたデータファイルを作成します。よろしいですか？　"
            Else
                strMessage = "選択されたタグを発行します。よろしいですか？　"
            End If
            msgBresult = MessageBox.Show(strMessage, "確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If msgBresult = System.Windows.Forms.DialogResult.No Then
                Return False
            End If
        End If


        Return True

    End Function

#End Region

    ''' <summary>
    ''' For DR300, opens frmDR300 on the same MLmeControl, with its layout combo filled from the
    ''' label folder. Otherwise it runs LKanri.exe from the Label folder and waits for it to exit,
    ''' because Shell is called with Wait True. If neither applies, it shows a warning.
    ''' </summary>
    Private Sub CallLayoutUtilty()

        Dim strPath As String = Application.StartupPath & "\Label\LKanri.exe"

        If cboPrinter.Text = "DR300" Then
            Dim frm As New frmDR300(MLmeControl)
            SetLayoutFiles(Application.StartupPath & C_DIR_LABEL, frm.cboLayout)
            frm.ShowDialog()
        ElseIf My.Computer.FileSystem.FileExists(strPath) Then
            Call Shell(strPath, AppWinStyle.NormalFocus, True)
        Else
            MessageBox.Show("アプリケーション LKanri.exe がありません", "確認", MessageBoxButtons.OK, MessageBoxIcon.Warning)

        End If

    End Sub


#Region "Funcキー制御"
    Private Sub btnFuncChangeVisible(ByVal strFunc As String)        'Funcキー制御

    End Sub
#End Region

#Region "完了"
    ''' <summary>
    ''' Marks every selected row complete without printing or writing anything.
    ''' </summary>
    Private Sub btnComplete_Click(sender As Object, e As EventArgs) Handles btnComplete.Click

        Dim cnt As Integer

        For cnt = 0 To Me.dgvTAG.RowCount - 1

            If dgvTAG.Rows(cnt).Selected = True Then
                dgvTAG.Rows(cnt).Cells("Complete").Value = True
            End If
        Next

    End Sub
#End Region

#Region "クライアントフォルダーチェック"
    ''' <summary>
    ''' Checks for the client-side Label folder that AppendLabelDat writes into. The folder is
    ''' reached through the Remote Desktop client drive share, and the check fails outside such a
    ''' session. strAddMsg is appended to the warning on a second line.
    ''' </summary>
    Private Function CheckClientDir(ByVal strAddMsg As String) As Boolean

        Dim strMessage As String = ""
        Dim strLabelPath As String

        Dim bln As Boolean
        strLabelPath = "\\tsclient\c\MATE\Label"      'チェック領域

        bln = My.Computer.FileSystem.DirectoryExists(strLabelPath)

        If bln = False Then
            strMessage = "ご使用のＰＣに、必要なフォルダー(C:\MATE\LABEL)が見つかりません。" & vbCrLf &
                          "               " & strAddMsg
            MessageBox.Show(strMessage, "確認", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If

        Return bln

    End Function
#End Region

#Region "自動ボタン"
    ''' <summary>
    ''' The timer acts once: it sets gblnAutoManual, disables itself so it will not tick again, and
    ''' then runs the same handler as the btn07 key.
    ''' </summary>
    Private Sub tmrAutoManual_Tick(sender As Object, e As EventArgs) Handles tmrAutoManual.Tick

        gblnAutoManual = True
        tmrAutoManual.Enabled = False
        btn07_Click(sender, e)
    End Sub
#End Region

#Region "Form Show時処理(初期値設定 共通ヘッダー編)"
    ''' <summary>
    ''' Fills header slots 0 to 8 in label and value pairs. The title depends on gblnASP, and slot 8
    ''' holds the person-in-charge code that a master lookup of -14 can replace. It also removes the
    ''' window buttons and title text. KeyPreview lets the form see keys before the focused control
    ''' does.
    ''' </summary>
    Private Sub subInit_HeadPanel()
        With CntHP
            .mcntHP_Init()
            .mcntHP_NAME(0) = IIf(gblnASP, "タグファイル 作成", "タ グ 発 行").ToString
            .mcntHP_NAME(1) = gstrPGMID                 'プログラムID
            .mcntHP_NAME(2) = "Ver " & Me.ProductVersion     'バージョン
            .mcntHP_NAME(3) = "店舗番号:"                'タイトル店舗番号
            .mcntHP_NAME(4) = gintIni店舗.ToString          '店舗番号
            .mcntHP_NAME(5) = "端末番号:"               'タイトル端末番号
            .mcntHP_NAME(6) = gintIni端末.ToString      '端末番号
            .mcntHP_NAME(7) = "担当者:"
            .mcntHP_NAME(8) = glngIni担当者.ToString

        End With

        With Me
            .MaximizeBox = False
            .MinimizeBox = False
            .ControlBox = False
            .StartPosition = FormStartPosition.CenterScreen
            .KeyPreview = True
            .Text = " "                             'フォームタイトル消去
            .FormBorderStyle = Windows.Forms.FormBorderStyle.Fixed3D
            .lbl処理区分.Visible = False
        End With

    End Sub
#End Region

#Region "Form Show時処理(初期値設定 Fキー編)"
    Private Sub Init_FuncPanel()
        'Fキーの表示制御
        With Me
            '初期化
            .BtnClose.BackColor = Color.LightCoral
            .BtnClose.ForeColor = Color.Black
            .btn02.BackColor = Color.MistyRose
            .btn02.ForeColor = Color.Black
            .BtnClearCondition.BackColor = Color.LightPink
            .BtnClearCondition.ForeColor = Color.Red
            .btn04.BackColor = gcolBフリー
            .btn04.ForeColor = gcolFフリー
            .BtnSelectAll.BackColor = gcolB新規
            .BtnSelectAll.ForeColor = gcolF全選択
            .BtnUnselectAll.BackColor = gcolB変更
            .BtnUnselectAll.ForeColor = gcolF全解除
            .BtnTestPrint.BackColor = gcolB印字
            .BtnTestPrint.ForeColor = gcolF印字
            .BtnSearch.BackColor = System.Drawing.Color.LightGray
            .BtnSearch.ForeColor = System.Drawing.Color.Black
            .BtnPrint.BackColor = System.Drawing.Color.WhiteSmoke
            .BtnPrint.ForeColor = System.Drawing.Color.DarkGreen

            ' BtnPrint and LabelPrint start hidden. CreateExecute hides them during its run and
            ' shows them again when it ends. btn04, btn07 and their labels are hidden in ASP mode.
            .BtnClose.Visible = True
            .btn02.Visible = False
            .BtnClearCondition.Visible = True
            .btn04.Visible = Not gblnASP
            .BtnSelectAll.Visible = False
            .BtnUnselectAll.Visible = False
            .btn07.Visible = Not gblnASP
            .BtnTestPrint.Visible = False
            .BtnSearch.Visible = True
            .BtnPrint.Visible = False

            .LabelClose.Visible = True
            .lbl02.Visible = False
            .lbl03.Visible = True
            .lbl04.Visible = Not gblnASP
            .LabelSelectAll.Visible = False
            .LabelUnselectAll.Visible = False
            .lbl07.Visible = Not gblnASP
            .LabelTestPrint.Visible = False
            .LabelSearch.Visible = True
            .LabelPrint.Visible = False

        End With

    End Sub
#End Region

#Region "Form Show時処理(初期値設定 MルチRow 関連編)"
    Private Sub subSet_MrsPropaty()
        With dgvTAG
            ' With header visual styles off, the header colors set for the grid are used.
            .EnableHeadersVisualStyles = False      '固定色有効
            .AllowUserToResizeRows = False
            .RowHeadersVisible = False
            ' Full-row selection makes a row's Selected flag the marker that the print, file and
            ' completion loops test.
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .AlternatingRowsDefaultCellStyle.BackColor = Color.LightCyan

        End With
    End Sub
#End Region

#Region "レイアウトファイル一覧取得"
    ''' <summary>
    ''' Adds each top-level *.mllay file in strDirLabel to cbo as its name with two leading spaces,
    ''' then selects the first item. A missing folder leaves the combo unchanged; when the folder
    ''' has no such files the combo stays empty, and CheckPrint will stop printing in non-ASP mode.
    ''' </summary>
    Private Sub SetLayoutFiles(ByVal strDirLabel As String, ByVal cbo As System.Windows.Forms.ComboBox)

        Dim file As String
        Dim fl As System.IO.FileInfo


        If My.Computer.FileSystem.DirectoryExists(strDirLabel) = False Then
            Exit Sub
        End If

        For Each file In My.Computer.FileSystem.GetFiles(strDirLabel, FileIO.SearchOption.SearchTopLevelOnly, "*.mllay")
            fl = My.Computer.FileSystem.GetFileInfo(file)
            cbo.Items.Add("  " & fl.Name)
        Next

        If 0 < cbo.Items.Count Then
            cbo.SelectedIndex = 0
        End If

    End Sub
#End Region

#Region "プリンター一覧取得"
    ''' <summary>
    ''' Lists installed printers whose names contain strFindPrinter; the match is case-sensitive.
    ''' The first match is selected, and no match leaves the combo with no selection, which
    ''' CheckPrint treats as no printer in non-ASP mode.
    ''' </summary>
    Private Sub SetPrinterDrivers(ByVal strFindPrinter As String, ByVal cbo As System.Windows.Forms.ComboBox)

        Dim strPrn As String

        For Each strPrn In System.Drawing.Printing.PrinterSettings.InstalledPrinters
            If strPrn.IndexOf(strFindPrinter) >= 0 Then
                cbo.Items.Add(strPrn)
            End If
        Next

        If 0 < cbo.Items.Count Then
            cbo.SelectedIndex = 0
        End If


    End Sub
#End Region

End Class
