' Holds the program-wide state for this application: settings read at startup, display colours,
' master-access objects and shared lookup forms, plus helpers that work on them. fncStartMain must
' run first. It starts gobjCommDB and copies its Xml初期設定 values into the gIni globals. fncInitDB
' runs next: it opens the database, gives every master object and both shared forms the one
' connection and gobjCommDB, then reads a series of その他名 records into globals. The later helpers
' depend on those globals and share the master objects' key and result fields, so each call
' overwrites the inputs left by the previous one.
Imports System.Data.Common

Module modDRAMEMEX

    Public gstrPGMID As String = "DRAMEMEX"

    ''' <summary>
    ''' Zero or empty until fncStartMain copies them from gobjCommDB.Xml初期設定.
    ''' </summary>
    Public gintIni会社 As Integer
    Public gintIni店舗 As Integer
    Public gstrIni名称 As String
    Public gintIni端末 As Integer
    Public gstrIni端末名称 As String
    Public glngIni担当者 As Long
    Public gintInt複数起動 As Integer
    Public gstrIniオラクル As String
    Public gstrIniCSV_READ_PATH As String
    Public gstrIniCSV_READ_PATHLast As String
    Public gintIniCSV_READ_Last As Integer
    Public gstrIniCSV_WRITE_PATH As String
    Public gstrIniCSV_WRITE_PATHLast As String
    Public gintIniCSV_WRITE_Last As Integer
    Public gstrIniEXCEL_PATH As String
    Public gstrIniPDF_PATH As String
    Public gstrIniLOG_PATH As String
    Public gstrIniLOG As String

    Public gintIni端末Level As Integer
    Public gintIni担当Level As Integer
    Public gintIniメンテMode As Integer
    Public gblnIni実行chk As Boolean
    Public gintIniSuperPassWord As Integer
    Public gintIniPrintNo As Integer
    Public gintIni検索 As Integer
    Public gintIni処理店舗 As Integer
    Public gintIni週開始曜日 As Integer
    Public gstrIniプリンター As String = ""
    Public gintIni合計検証 As Integer
    Public gintIni複数実行 As Integer
    Public gintIni履歴実行 As Integer
    Public gintIniMATE As Integer

    Public gintIni発仕分配 As Integer
    Public gintIni伝票変更Pass As Integer
    Public gintIni伝票削除Pass As Integer
    Public gintIni下代表示 As Integer

    ''' <summary>
    ''' Foreground colours; the gcolB group below holds the matching background colours.
    ''' </summary>
    Public gcolFフリー As Color = Color.Black
    Public gcolF全選択 As Color = Color.FromArgb(40, 255, 40)
    Public gcolF全解除 As Color = Color.FromArgb(255, 130, 0)
    Public gcolF削除 As Color = Color.FromArgb(255, 0, 130)
    Public gcolF印字 As Color = Color.FromArgb(0, 130, 255)

    Public gcolBフリー As Color = Color.FromArgb(235, 235, 235)
    Public gcolB新規 As Color = Color.FromArgb(190, 255, 190)
    Public gcolB変更 As Color = Color.FromArgb(255, 255, 190)
    Public gcolB削除 As Color = Color.FromArgb(255, 190, 255)
    Public gcolB印字 As Color = Color.FromArgb(190, 255, 255)

    Public gblnASP As Boolean = False

    ''' <summary>
    ''' Filled by fncInitDB from その他名 records; each keeps its preset default when its lookup fails.
    ''' </summary>
    Public gintSyohnTenpoLock As Integer = 0
    Public gintTEIKA_TAX As Integer = 0
    Public gintRITU_ROUND As Integer = 0
    Public gintManualPos As Integer = 0

    Public gintJan2_UKIN As Integer = 0

    Public gblnNotKanma As Boolean = False
    Public gblnAutoManual As Boolean = False
    Public gblnDraroTix As Boolean = False

    Public Const C_DIR_LABEL As String = "\Label"
    Public Const C_DR300_FIELD As String = "DR300Field"
    Public Const C_DR300_MEDIA As String = "DR300Media"

    ''' <summary>
    ''' fncInitDB puts this label into gstrMakerSiire in place of "ブランド" when the sub 330 record has
    ''' a positive VALUE1.
    ''' </summary>
    Public Const C_SIIRE As String = "仕入先"

    ''' <summary>
    ''' These objects all receive gobjCommDB.mcnnMate and gobjCommDB in fncInitDB and cannot be used
    ''' for lookups before that.
    ''' </summary>
    Public gobjCommDB As New clsCommDB.mclsCommDB
    Public gobjTanto As New clsTANTO.mclsTANTO
    Public gobjTenpo As New clsTENPO.mclsTENPO
    Public gobjSYOHN As New clsSYOHN.mclsSYOHN
    Public gobjMaker As New clsMAKER.mclsMAKER
    Public gobjBumon As New clsBUMON.mclsBUMON
    Public gobjSName As New clsSNAME.mclsSNAME
    Public gobjTag As New clsTAGTR.mclsTAGTR
    Public gobjTaxmf As New clsTAXMF.mclsTAXMF
    Public gobjSystem As New clsSYSTM.mclsSYSTM
    Public gobjSiire As New clsSIIRE.mclsSIIRE

    ''' <summary>
    ''' Single instances reused by every caller, so any property set on them stays in place until
    ''' the next caller overwrites it.
    ''' </summary>
    Public gFrmMs_Get As New frmMASTER_GET.mfrmMASTER_GET
    Public gobjPassWord As New cls共通.mFrmPassWord
    Public gFrmSyohn_Get As New FrmMT2_SYOHN_GET.mFrmMT2_SYOHN_GET

    ''' <summary>
    ''' gobjJan receives the 12-digit code built by MakeJAN2 and MakeJAN2_10.
    ''' </summary>
    Public gobjJan As New cls共通.mClsＪＡＮ管理
    Public gobj共通TAX As New cls共通.mclsTAX
    Public gobj共通JAN As New cls共通.mClsＪＡＮ管理

    Public gstrAPL_PATH As String

    ''' <summary>
    ''' Set in fncInitDB from the database system date and time, not from the local clock.
    ''' </summary>
    Public gintSTART_Date As Integer
    Public gintSTART_Time As Integer

    Public gdtbPrint As DataTable
    ''' <summary>
    ''' Taken from the main 999 / sub 48 record; fncInitDB stops with an error unless gintJan2Hedda
    ''' prints as exactly two characters.
    ''' </summary>
    Public gintJan1Hedda As Integer
    Public gintJan2Hedda As Integer

    Public gblnColorNameType As Boolean = False     'C:色名称管理 S:色CD管理

    ''' <summary>
    ''' Stays at 8 when the tax-code-1 lookup in fncInitDB fails.
    ''' </summary>
    Public gdec税率 As Decimal = 8
    Public gblnSizeNameType As Boolean = False                              'C:サイズ名称管理 S:サイズC管理 
    Public gblnSizeALL As Boolean = False                                   'ALL:サイズALL
    Public gstrMakerSiire As String = "ブランド"
    Public gint端数処理 As Integer = 0
    Public gint定価税抜変換 As Integer = 0
    ''' <summary>
    ''' Built in fncInitDB from the first character of each name under main 354, subs 1 to 10.
    ''' </summary>
    Public gstr原価変換文字列 As String = ""
    Public gint部門変換V1 As Integer = 0
    Public gdgvTag As DataGridView

    ''' <summary>
    ''' Returns False, after warning the user, only when pfc共通開始 fails. If a setting cannot be
    ''' converted by CInt, CLng or CBool, an exception is raised instead of False being returned.
    ''' </summary>
    Public Function fncStartMain() As Boolean
        Dim strMSG As String = ""

        ' mstrPATH is set before pfc共通開始 runs, so the startup folder is in place when startup
        ' reads it.
        gstrAPL_PATH = Application.StartupPath
        gobjCommDB.mstrPATH = gstrAPL_PATH
        If gobjCommDB.pfc共通開始(Nothing) = False Then
            strMSG = "プログラム開始できませんでした。強制終了いたします。"
            MessageBox.Show(strMSG, "確認", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False
        End If

        'オブジェクトのプロパティに初期設定ファイルから設定値を設定、コントロールの初期化
        gintIni会社 = CInt(gobjCommDB.Xml初期設定.Xml会社)
        gintIni店舗 = CInt(gobjCommDB.Xml初期設定.Xml店舗)
        gstrIni名称 = gobjCommDB.Xml初期設定.Xml名称
        gintIni端末 = CInt(gobjCommDB.Xml初期設定.Xml端末)
        gstrIni端末名称 = gobjCommDB.Xml初期設定.Xml端末名称
        glngIni担当者 = CLng(gobjCommDB.Xml初期設定.Xml担当者)
        gintInt複数起動 = CInt(gobjCommDB.Xml初期設定.Xml複数起動)
        gstrIniオラクル = gobjCommDB.Xml初期設定.Xmlオラクル
        gstrIniCSV_READ_PATH = gobjCommDB.Xml初期設定.XmlCSV_READ_PATH
        gstrIniCSV_READ_PATHLast = gobjCommDB.Xml初期設定.XmlCSV_READ_PATHLast
        gintIniCSV_READ_Last = CInt(gobjCommDB.Xml初期設定.XmlCSV_READ_Last)
        gstrIniCSV_WRITE_PATH = gobjCommDB.Xml初期設定.XmlCSV_WRITE_PATH
        gstrIniCSV_WRITE_PATHLast = gobjCommDB.Xml初期設定.XmlCSV_WRITE_PATHLast
        gintIniCSV_WRITE_Last = CInt(gobjCommDB.Xml初期設定.XmlCSV_WRITE_Last)
        gstrIniEXCEL_PATH = gobjCommDB.Xml初期設定.XmlEXCEL_PATH
        gstrIniPDF_PATH = gobjCommDB.Xml初期設定.XmlPDF_PATH
        gstrIniLOG_PATH = gobjCommDB.Xml初期設定.XmlLOG_PATH
        gstrIniLOG = gobjCommDB.Xml初期設定.XmlLOG

        gintIni端末Level = CInt(gobjCommDB.Xml初期設定.Xml端末Level)
        gintIni担当Level = CInt(gobjCommDB.Xml初期設定.Xml担当Level)
        gintIniメンテMode = CInt(gobjCommDB.Xml初期設定.XmlメンテMode)
        gblnIni実行chk = CBool(gobjCommDB.Xml初期設定.Xml実行チェック)
        gintIniSuperPassWord = CInt(gobjCommDB.Xml初期設定.XmlSuperPassWord)
        gintIniPrintNo = CInt(gobjCommDB.Xml初期設定.XmlPrintNo)
        gintIni検索 = CInt(gobjCommDB.Xml初期設定.Xml検索)
        gintIni処理店舗 = CInt(gobjCommDB.Xml初期設定.Xml処理店舗)
        gintIni週開始曜日 = CInt(gobjCommDB.Xml初期設定.Xml週開始曜日)
        gstrIniプリンター = gobjCommDB.Xml初期設定.Xmlプリンター
        gintIni合計検証 = CInt(gobjCommDB.Xml初期設定.Xml合計検証)
        gintIni複数実行 = CInt(gobjCommDB.Xml初期設定.Xml複数実行)
        gintIni履歴実行 = CInt(gobjCommDB.Xml初期設定.Xml履歴実行)
        gintIniMATE = CInt(gobjCommDB.Xml初期設定.XmlMATE)

        gintIni発仕分配 = CInt(gobjCommDB.Xml初期設定.Xml発仕分配)
        gintIni伝票変更Pass = CInt(gobjCommDB.Xml初期設定.Xml伝票変更Pass)
        gintIni伝票削除Pass = CInt(gobjCommDB.Xml初期設定.Xml伝票削除Pass)
        gintIni下代表示 = CInt(gobjCommDB.Xml初期設定.Xml下代表示)

        Return True

    End Function

    '''<summary>
    '''DBを初期化。
    '''<strong>DbOpen後必ず初期化して下さい。</strong>
    '''</summary>
    Public Function fncInitDB() As String

        ' Returns an empty string on success and the message to show on failure, so the caller
        ' must test the result for "". It reads gintIni会社, so fncStartMain must already have run.
        If gobjCommDB.pfcDBOpen() = False Then
           Return "データベースに接続できませんでした。強制終了いたします。"
        End If

        ' The master objects and forms are wired to the one connection before the lookups below,
        ' because gobjSName and gobjTaxmf are used straight away.
        gobjTanto.mcnnMate = gobjCommDB.mcnnMate
        gobjTenpo.mcnnMate = gobjCommDB.mcnnMate
        gobjSYOHN.mcnnMate = gobjCommDB.mcnnMate
        gobjMaker.mcnnMate = gobjCommDB.mcnnMate
        gobjBumon.mcnnMate = gobjCommDB.mcnnMate
        gobjSName.mcnnMate = gobjCommDB.mcnnMate
        gobjTag.mcnnMate = gobjCommDB.mcnnMate
        gobjTaxmf.mcnnMate = gobjCommDB.mcnnMate
        gobjSystem.mcnnMate = gobjCommDB.mcnnMate
        gobjSiire.mcnnMate = gobjCommDB.mcnnMate

        gFrmMs_Get.mcnnMate = gobjCommDB.mcnnMate
        gFrmSyohn_Get.mcnnMate = gobjCommDB.mcnnMate

        gobjTanto.mobjcommDB = gobjCommDB
        gobjTenpo.mobjcommDB = gobjCommDB
        gobjSYOHN.mobjcommDB = gobjCommDB
        gobjMaker.mobjcommDB = gobjCommDB
        gobjBumon.mobjcommDB = gobjCommDB
        gobjSName.mobjcommDB = gobjCommDB
        gobjTag.mobjcommDB = gobjCommDB
        gobjTaxmf.mobjcommDB = gobjCommDB
        gobjSystem.mobjcommDB = gobjCommDB
        gobjSiire.mobjcommDB = gobjCommDB

        gFrmMs_Get.mobjCmn = gobjCommDB
        gFrmSyohn_Get.mobjCmn = gobjCommDB

        gobjCommDB.pfcGetSysdate()
        gintSTART_Date = gobjCommDB.mintSYSDATE
        gintSTART_Time = gobjCommDB.mintSYSDATE_Time
        ' Each lookup follows the same pattern. The key (会社, MAIN, SUB) is written into
        ' mudtSNAME(0). fncその他名_get then loads the record into that slot, and VALUE1/VALUE2 are
        ' read from it only when the get succeeds.
        With gobjSName.mudtSNAME(0)
            .mintKAISYA = gintIni会社
            .mintMAIN = 999
            .mlngSUB = 48
        End With

        ' Reset first so that a failed lookup leaves 0. Zero then fails the length check below.
        gintJan1Hedda = 0
        gintJan2Hedda = 0

        If gobjSName.fncその他名_get() = True Then
            gintJan1Hedda = CInt(gobjSName.mudtSNAME(0).mdecVALUE1)
            gintJan2Hedda = CInt(gobjSName.mudtSNAME(0).mdecVALUE2)
        End If

        ' For example, 20 prints as "20" and passes. 0 prints as "0" and 100 prints as "100", so
        ' both stop startup with the error message.
        If gintJan2Hedda.ToString.Length <> 2 Then
            Return "２段目のＪＡＮコード作成パラメータ(先頭２桁）が不正です。" & vbCrLf & _
                          "              強制終了いたします。"
        End If

        With gobjSName.mudtSNAME(0)
            .mintKAISYA = gintIni会社
            .mintMAIN = 999
            .mlngSUB = 49
        End With
        ' The setting is stored both globally and on gFrmSyohn_Get, because the form reads its own
        ' copy.
        gblnColorNameType = False
        If gobjSName.fncその他名_get() = True And 0 < gobjSName.mudtSNAME(0).mdecVALUE1 Then
            gFrmSyohn_Get.mblnInColorNameType = True
            gblnColorNameType = True
        End If

        With gobjSName.mudtSNAME(0)
            .mintKAISYA = gintIni会社
            .mintMAIN = 999
            .mlngSUB = 50
        End With
        gblnSizeNameType = False
        If gobjSName.fncその他名_get() = True And 0 < gobjSName.mudtSNAME(0).mdecVALUE1 Then
            gFrmSyohn_Get.mblnInSizeNameType = True
            gblnSizeNameType = True
        End If

        With gobjSName.mudtSNAME(0)
            .mintKAISYA = gintIni会社
            .mintMAIN = 999
            .mlngSUB = 40
        End With
        ' Copied into gobjSYOHN even when the lookup fails, so the product object always gets 0 or
        ' the stored value.
        gintSyohnTenpoLock = 0
        If gobjSName.fncその他名_get() = True Then
            gintSyohnTenpoLock = CInt(gobjSName.mudtSNAME(0).mdecVALUE1)
        End If
        gobjSYOHN.mintSyohnTenpoLock = gintSyohnTenpoLock

        With gobjSName.mudtSNAME(0)
            .mintKAISYA = gintIni会社
            .mintMAIN = 999
            .mlngSUB = 60
        End With
        gintTEIKA_TAX = 0
        If gobjSName.fncその他名_get() = True Then
            gintTEIKA_TAX = CInt(gobjSName.mudtSNAME(0).mdecVALUE1)
        End If

        With gobjSName.mudtSNAME(0)
            .mintKAISYA = gintIni会社
            .mintMAIN = 999
            .mlngSUB = 219
        End With
        gintRITU_ROUND = 0
        If gobjSName.fncその他名_get() = True Then
            gintRITU_ROUND = CInt(gobjSName.mudtSNAME(0).mdecVALUE1)
        End If

        With gobjSName.mudtSNAME(0)
            .mintKAISYA = gintIni会社
            .mintMAIN = 999
            .mlngSUB = 257
        End With
        gintJan2_UKIN = 0
        If gobjSName.fncその他名_get() = True Then
            gintJan2_UKIN = CInt(gobjSName.mudtSNAME(0).mdecVALUE1)
        End If

        With gobjSName.mudtSNAME(0)
            .mintKAISYA = gintIni会社
            .mintMAIN = 999
            .mlngSUB = 26
        End With
        ' This only ever switches mbln初期表示 off. When VALUE1 is nonzero, the form keeps whatever
        ' value it already had.
        If gobjSName.fncその他名_get() And 0 = gobjSName.mudtSNAME(0).mdecVALUE1 Then
            gFrmSyohn_Get.mbln初期表示 = False
        End If

        With gobjSName.mudtSNAME(0)
            .mintKAISYA = gintIni会社
            .mintMAIN = 999
            .mlngSUB = 153
        End With
        gblnDraroTix = False
        ' Unlike the other flags, this one is decided by VALUE2.
        If gobjSName.fncその他名_get() And 0 < gobjSName.mudtSNAME(0).mdecVALUE2 Then
            gblnDraroTix = True
        End If

        'Maker&仕入先
        With gobjSName.mudtSNAME(0)
            .mintKAISYA = gintIni会社
            .mintMAIN = 999
            .mlngSUB = 330
        End With
        gstrMakerSiire = "ブランド"
        If gobjSName.fncその他名_get() And 0 < gobjSName.mudtSNAME(0).mdecVALUE1 Then
            gstrMakerSiire = C_SIIRE
        End If

        ' Reads tax code 1. RITU1 applies when ZDATE is 0 or later than today as a yyyyMMdd
        ' integer; otherwise RITU2 applies. On failure gdec税率 keeps its current value.
        With gobjTaxmf
            Dim blnResult As Boolean
            .mintKAISYA = gintIni会社
            .mintCD = 1
            blnResult = .fncTAXMF_Check()
            If blnResult = True Then
                If .mintZDATE = 0 _
                    Or .mintZDATE > CInt(Today.ToString("yyyyMMdd")) Then
                    gdec税率 = .mdecRITU1
                Else
                    gdec税率 = .mdecRITU2
                End If
            Else
            End If
        End With

        '端数処理　設定
        With gobjSystem
            ' The system record buffer is cleared before the company key is set, so no fields are
            ' left over from an earlier read.
            .subシステム_Clear_All()
            .mudtSYSTM(0).mintKAISYA = gintIni会社
            Dim blnResult As Boolean = .fncシステム_get()
            If blnResult = True Then
                gint端数処理 = .mudtSYSTM(0).mintHASU
            End If
        End With

        '定価変換区分 設定（下代が含まれていたら内消費税とする処理に使用)
        With gobjSName.mudtSNAME(0)
            .mintKAISYA = gintIni会社
            .mintMAIN = 999
            .mlngSUB = 336
        End With
        ' When the sub 336 lookup fails, 0 remains.
        gint定価税抜変換 = 0
        If gobjSName.fncその他名_get() = True Then
            gint定価税抜変換 = CInt(gobjSName.mudtSNAME(0).mdecVALUE1)
        End If

        '原価変換文字列
        With gobjSName
            .mintKaisya = gintIni会社
            .mintFromMain = 354
            .mintToMain = 354
            .mlngFromSub = 1
            .mlngToSub = 10
        End With
        gstr原価変換文字列 = ""
        If gobjSName.fncその他名複数_get = True Then
            ' Rows with empty names are skipped. Sub 10's character is put in front and every
            ' other character is appended. For example, if subs 1 to 10 come back in order with
            ' names starting A to J, the result is "JABCDEFGHI".
            For Each udtSNAME As clsSNAME.mclsSNAME.Data In gobjSName.mudtSNAME
                If String.IsNullOrEmpty(udtSNAME.mstrNM) = False Then
                    If udtSNAME.mlngSUB = 10 Then
                        gstr原価変換文字列 = udtSNAME.mstrNM.Chars(0) & gstr原価変換文字列
                    Else
                        gstr原価変換文字列 &= udtSNAME.mstrNM.Chars(0)
                    End If
                End If
            Next
        End If

        ' This record is keyed on main 352 / sub 0, not main 999.
        With gobjSName.mudtSNAME(0)
            .mintKAISYA = gintIni会社
            .mintMAIN = 352
            .mlngSUB = 0
        End With
        gint部門変換V1 = 0
        If gobjSName.fncその他名_get() Then gint部門変換V1 = CInt(gobjSName.mudtSNAME(0).mdecVALUE1)

        ' An empty string tells the caller that initialisation succeeded.
        Return ""
    End Function

    ''' <summary>
    ''' Sets the key to main 3 with the season code as sub, then returns mstrSname_Name. The Boolean
    ''' from fncSname_Check is not looked at, so the name property is returned as it stands after
    ''' the call.
    ''' </summary>
    Function fncGet季節名称(ByVal intKISETU As Integer) As String

        With gobjSName
            .mintKaisya = gintIni会社
            .mintMain = 3
            .mlngSub = intKISETU
        End With
        gobjSName.fncSname_Check()

        Return gobjSName.mstrSname_Name

    End Function

    ''' <summary>
    ''' Same lookup as fncGet季節名称, but for main 8 with the colour code as sub.
    ''' </summary>
    Function fncGetCOLOR_NM(ByVal intCOLOR As Integer) As String

        With gobjSName
            .mintKaisya = gintIni会社
            .mintMain = 8
            .mlngSub = intCOLOR
        End With
        gobjSName.fncSname_Check()

        Return gobjSName.mstrSname_Name

    End Function

    ''' <summary>
    ''' Returns the longest leading part of strSorce whose Shift_JIS byte count fits in intWidth,
    ''' dropping one character per pass. For example, "ABあ" with width 3 is 4 bytes, so it becomes
    ''' "AB" (2 bytes). An empty string comes back empty. When even the first character is too wide,
    ''' the loop ends with that one character still returned.
    ''' </summary>
    Public Function fncTrimByteSize(ByVal strSorce As String, _
                                    ByVal intWidth As Integer) As String

        Dim intMoziNoTrim As Integer
        Dim intStrLenTrim As Integer
        Dim strRtnStr As String

        strRtnStr = strSorce
        intMoziNoTrim = strSorce.Length
        Do While intMoziNoTrim >= 1
            strRtnStr = strSorce.Substring(0, intMoziNoTrim)
            intStrLenTrim = System.Text.Encoding.GetEncoding("Shift_JIS").GetByteCount(strRtnStr)
            If intStrLenTrim <= intWidth Then
                Exit Do
            Else
                intMoziNoTrim = intMoziNoTrim - 1
            End If
        Loop

        Return strRtnStr

    End Function

    ''' <summary>
    ''' Nothing or blank text gives 0. Commas, slashes and colons are removed, so "1,234" gives 1234
    ''' and "12:30" gives 1230. Any other non-numeric text makes CInt throw, and fractions are
    ''' rounded to even, so "2.5" gives 2.
    ''' </summary>
    Public Function fncCheck_CInt(ByVal strValue As String) As Integer

        If strValue Is Nothing = True _
            Or Trim(strValue) = "" Then
            Return 0
        End If

        Dim strWork As String

        strWork = Replace(strValue, ",", "")
        strWork = Replace(strWork, "/", "")
        strWork = Replace(strWork, ":", "")

        Return CInt(strWork)

    End Function

    ''' <summary>
    ''' Same cleanup as fncCheck_CInt, but keeps the decimal part, so "1,234.5" gives 1234.5. Text
    ''' that CDec cannot read throws.
    ''' </summary>
    Public Function fncCheck_CDec(ByVal strValue As String) As Decimal

        If strValue Is Nothing = True _
            Or Trim(strValue) = "" Then
            Return 0
        End If

        Dim strWork As String

        strWork = Replace(strValue, ",", "")
        strWork = Replace(strWork, "/", "")
        strWork = Replace(strWork, ":", "")

        Return CDec(strWork)

    End Function

    ''' <summary>
    ''' Builds a 12-digit body from the two-digit header, a 4-digit department and a 6-digit price,
    ''' then returns gobjJan.mlngOutJAN. For example, header 20, department 12 and price 980 give
    ''' "200012000980". A department above 9999 or a price above 999999 makes the string longer than
    ''' 12, and -1 is returned. -1 is also returned when fncＪＡＮ_Chk_Add fails.
    ''' </summary>
    Public Function MakeJAN2(ByVal intBUMON As Integer, ByVal decUKINS As Decimal) As Long

        Dim strHEDDA2 As String
        Dim strJAN As String
        Dim lngAns As Long
        Dim blnRes As Boolean

        strHEDDA2 = gintJan2Hedda.ToString
        lngAns = -1

        strJAN = strHEDDA2 & intBUMON.ToString("0000") & decUKINS.ToString("000000")
        If strJAN.Length = 12 Then
            gobjJan.mlngInJAN = CLng(strJAN)
            blnRes = gobjJan.fncＪＡＮ_Chk_Add()
            If blnRes = True Then
                lngAns = gobjJan.mlngOutJAN
            End If
        End If

        Return lngAns

    End Function

    ''' <summary>
    ''' Puts the two-digit header in front of the price, rounded to a whole number and zero-padded
    ''' to 10 digits. For example, 12345 becomes header &amp; "0000012345". A price with 11 or more
    ''' digits, or a failed check-digit step, returns -1.
    ''' </summary>
    Public Function MakeJAN2_10(ByVal decUKIN As Decimal) As Long

        Dim strHEDDA2 As String
        Dim strJAN As String
        Dim lngAns As Long
        Dim blnRes As Boolean

        strHEDDA2 = gintJan2Hedda.ToString
        lngAns = -1

        strJAN = strHEDDA2 & decUKIN.ToString("0").PadLeft(10, "0"c)
        If strJAN.Length = 12 Then
            gobjJan.mlngInJAN = CLng(strJAN)
            blnRes = gobjJan.fncＪＡＮ_Chk_Add()
            If blnRes = True Then
                lngAns = gobjJan.mlngOutJAN
            End If
        End If

        Return lngAns

    End Function

    ''' <summary>
    ''' Returns the distinct sizes of non-deleted SYOHN rows for one supplier and part number as a
    ''' single string. Each size is cut or left-padded to 3 characters and preceded by a space. For
    ''' example, S, M and XL give "   S   M  XL". A supplier that is not numeric becomes 0.
    ''' </summary>
    Public Function Get_AllSize(ByVal strSiire As String, ByVal strHinban As String) As String

        Dim strSQL As String = ""
        Dim strSIZE As String
        Dim strAns As String
        Dim Cmd As DbCommand
        Dim drwSce As DbDataReader = Nothing
        Dim lngSiire As Long

        Cmd = gobjCommDB.mcnnMate.CreateCommand

        strAns = ""

        Long.TryParse(strSiire, lngSiire)
        ' Single quotes are doubled so the part number stays inside the SQL string literal.
        Dim strHinbanSql As String = Replace(strHinban, "'", "''")

        ' DB接続設定 0 or 1 selects the nvl form, and 2 or 3 selects COALESCE. The column is SSIZE
        ' when sizes are managed by name and SIZENO otherwise.
        Select Case gobjCommDB.Xml初期設定.XmlDB接続設定
            Case 0, 1
                strSQL = " select "
                If gblnSizeNameType Then
                    strSQL = strSQL & "  nvl(SSIZE, ' ') as SSIZE "
                Else
                    strSQL = strSQL & "  nvl(SIZENO,  0) as SIZENO "
                End If
                strSQL = strSQL & " from SYOHN "
                strSQL = strSQL & " where KAISYA = " & gintIni会社
                strSQL = strSQL & "   and SIIRE    = " & lngSiire
                strSQL = strSQL & "   and HINBAN   = '" & strHinbanSql & "'"
                strSQL = strSQL & "   and DELDATE = 0"

            Case 2, 3
                strSQL = " select "
                If gblnSizeNameType Then
                    strSQL = strSQL & "  COALESCE(SSIZE, ' ') as SSIZE "
                Else
                    strSQL = strSQL & "  COALESCE(SIZENO,  0) as SIZENO "
                End If
                strSQL = strSQL & " from SYOHN "
                strSQL = strSQL & " where KAISYA = " & gintIni会社
                strSQL = strSQL & "   and SIIRE    = " & lngSiire
                strSQL = strSQL & "   and HINBAN   = '" & strHinbanSql & "'"
                strSQL = strSQL & "   and DELDATE = 0"

        End Select

        If gblnSizeNameType Then
            strSQL = strSQL & " group by SSIZE"
            strSQL = strSQL & " order by nvl(SSIZE, ' ')"
        Else
            strSQL = strSQL & " group by SIZENO"
            strSQL = strSQL & " order by nvl(SIZENO,  0)"
        End If

        ' Any exception is caught and ignored, so whatever sizes were collected before the error
        ' are still returned.
        Try
            With Cmd
                .CommandText = strSQL
                .Connection = gobjCommDB.mcnnMate
            End With

            drwSce = Cmd.ExecuteReader

            With drwSce
                Do While .Read = True
                    If gblnSizeNameType Then
                        strSIZE = Trim(drwSce("SSIZE").ToString)
                    Else
                        ' A size number is converted to its name through gdtbSIZE. Numbers of 0 or
                        ' less become "", which later pads to three spaces.
                        If fncCheck_CInt(drwSce("SIZENO").ToString) > 0 Then
                            strSIZE = fncGetNM_MyTable(gdtbSIZE, drwSce("SIZENO"))
                        Else
                            strSIZE = ""
                        End If
                    End If

                    If strSIZE.Length < 3 Then
                        strAns = strAns & " " & strSIZE.PadLeft(3)
                    Else
                        strAns = strAns & " " & strSIZE.Substring(0, 3)
                    End If
                Loop
            End With
        Catch ex As Exception
        End Try

        ' The reader is closed here rather than in the Try, so it is also closed after an
        ' exception.
        If Not drwSce Is Nothing Then
            If Not drwSce.IsClosed Then
                drwSce.Close()
            End If
        End If

        Cmd.Dispose()

        Return strAns

    End Function

    ''' <summary>
    ''' Sets up the shared gFrmMs_Get, shows it modally and returns the chosen code, or -1 when
    ''' nothing is picked. A negative intMaster selects the same master by its absolute value; -14
    ''' also suppresses the focus move. Codes 136, 133 and 138 become master 13 with sub 6, 3 and 8.
    ''' </summary>
    Public Function fnc検索ByMasterGet(ByVal frm As Form, _
                                       ByVal intMaster As Integer, _
                                       Optional ByVal lblNM As Control = Nothing _
                                       ) As Long

        Dim lngAns As Long = -1
        Dim intMs As Integer

        ' Both condition sets are cleared on every call because the form instance is shared and
        ' would otherwise keep the previous caller's filters.
        With gFrmMs_Get
            .mblnInCond1_Flag = False
            .mstrInCond1_Name = ""
            .mlngInCond1_From = 0
            .mlngInCond1_To = 0
            .mblnInCond2_Flag = False
            .mstrInCond2_Name = ""
            .mlngInCond2_From = 0
            .mlngInCond2_To = 0
            If intMaster < 0 Then
                .mintInMaster = intMaster * -1
            Else
                .mintInMaster = intMaster
            End If
            .mintInKaisya = gintIni会社
            Select Case .mintInMaster
                Case 3
                    .mblnInCond1_Flag = True
                    .mstrInCond1_Name = "店舗:"
                    .mlngInCond1_From = 0
                    .mlngInCond1_To = 999
                Case 5
                    .mblnInCond1_Flag = True
                    .mstrInCond1_Name = "分類:"
                    .mlngInCond1_From = 0
                    .mlngInCond1_To = 9999
                Case 8
                    .mblnInCond1_Flag = True
                    .mstrInCond1_Name = "ブランド:"
                    .mlngInCond1_From = 1
                    .mlngInCond1_To = 999999
                Case 136
                    .mintInMaster = 13
                    .mintInMasterSub = 6
                Case 133
                    .mintInMaster = 13
                    .mintInMasterSub = 3
                Case 138
                    .mintInMaster = 13
                    .mintInMasterSub = 8
            End Select

            ' The form is made taller only when a condition row is shown: 500 for one row, 525 for
            ' two.
            If .mblnInCond1_Flag = True Then
                .Height = 500
                If .mblnInCond2_Flag = True Then
                    .Height = 525
                End If
            End If
        End With

        gFrmMs_Get.ShowDialog()

        With gFrmMs_Get
            If .mblnOutFlag = True Then
                intMs = intMaster
                ' The original argument is compared, so only -14 keeps focus in place, while 14
                ' still moves to the next control.
                If intMs <> (-14) Then
                    frm.SelectNextControl(frm.ActiveControl, True, True, True, True)
                End If
                lngAns = .mlngOutCD
                ' The chosen name is written to the optional label with trailing spaces removed.
                If Not lblNM Is Nothing Then
                    lblNM.Text = .mstrOutNM.TrimEnd
                End If
            End If
        End With

        Return lngAns

    End Function

    ''' <summary>
    ''' Finds a tax rate and passes the pre-tax amount to gobj共通TAX.subTAXIN with 0 digits. A
    ''' positive department supplies its own tax number; otherwise tax code 1 is used. RITU1 applies
    ''' when ZDATE is 0 or after intDate (yyyyMMdd); otherwise RITU2. On failure a warning is shown
    ''' and rate 0 is used. CInt rounds the rate, for example 8.5 becomes 8.
    ''' </summary>
    Public Function fncGet税込額(ByVal dec税抜額 As Decimal _
                               , ByVal int端数処理 As Integer _
                               , ByVal intBumon As Integer _
                               , ByVal intDate As Integer _
                               ) As Decimal
        Dim blnRes As Boolean
        Dim strMSG As String
        Dim intTaxNo As Integer = 1
        Dim decRITU As Decimal = 0
        blnRes = True

        If intBumon > 0 Then '部門設定がある場合、部門設定から税区分を獲得し税区分から税率を設定
            ' ReDim gives a fresh single element, so fields from an earlier department read cannot
            ' leak into this key.
            ReDim gobjBumon.mudtBUMON(0)
            With gobjBumon.mudtBUMON(0)
                .mintKAISYA = gintIni会社
                .mintCD = intBumon
            End With
            blnRes = gobjBumon.fnc部門_get()
            If blnRes = True Then '税区分
                intTaxNo = gobjBumon.mudtBUMON(0).mintTAXNO
            End If
        End If

        If blnRes = True Then

            ReDim gobjTaxmf.mudtTAXMF(0)
            With gobjTaxmf
                .mintKAISYA = gintIni会社
                .mintCD = intTaxNo
                blnRes = .fncTAXMF_Check()
                If blnRes = True Then
                    If .mintZDATE = 0 _
                    Or .mintZDATE > intDate Then
                        decRITU = .mdecRITU1
                    Else
                        decRITU = .mdecRITU2
                    End If
                Else

                End If
            End With

        End If

        ' This warning also covers a failed department lookup, because blnRes then skips the tax
        ' lookup and stays False.
        If blnRes = False Then
            strMSG = "税率の取得失敗。 税率 = 0"
            MessageBox.Show(strMSG, "確認", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If

        With gobj共通TAX
            .mdecTAXOutData = dec税抜額
            .mintInType = int端数処理
            .mintInKeta = 0
            .mintTAX = CInt(decRITU)
            .subTAXIN()
        End With

        Return gobj共通TAX.mdecTAXInData

    End Function

    ''' <summary>
    ''' Mirror of fncGet税込額 with the same rate selection. It passes the tax-inclusive amount to
    ''' subTAXOut and returns mdecTAXOutData.
    ''' </summary>
    Public Function fncGet税抜額(ByVal dec税込額 As Decimal _
                               , ByVal int端数処理 As Integer _
                               , ByVal intBumon As Integer _
                               , ByVal intDate As Integer _
                               ) As Decimal
        Dim blnRes As Boolean
        Dim strMSG As String
        Dim intTaxNo As Integer = 1
        Dim decRITU As Decimal = 0
        blnRes = True

        If intBumon > 0 Then '部門設定がある場合、部門設定から税区分を獲得し税区分から税率を設定
            ReDim gobjBumon.mudtBUMON(0)
            With gobjBumon.mudtBUMON(0)
                .mintKAISYA = gintIni会社
                .mintCD = intBumon
            End With
            blnRes = gobjBumon.fnc部門_get()
            If blnRes = True Then '税区分
                intTaxNo = gobjBumon.mudtBUMON(0).mintTAXNO
            End If
        End If

        If blnRes = True Then

            ReDim gobjTaxmf.mudtTAXMF(0)
            With gobjTaxmf
                .mintKAISYA = gintIni会社
                .mintCD = intTaxNo
                blnRes = .fncTAXMF_Check()
                If blnRes = True Then
                    If .mintZDATE = 0 _
                    Or .mintZDATE > intDate Then
                        decRITU = .mdecRITU1
                    Else
                        decRITU = .mdecRITU2
                    End If
                Else

                End If
            End With

        End If

        ' Calculation still goes ahead after this warning, using rate 0.
        If blnRes = False Then
            strMSG = "税率の取得失敗。 税率 = 0"
            MessageBox.Show(strMSG, "確認", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If

        With gobj共通TAX
            .mdecTAXInData = dec税込額
            .mintInType = int端数処理
            .mintInKeta = 0
            .mintTAX = CInt(decRITU)
            .subTAXOut()
        End With

        Return gobj共通TAX.mdecTAXOutData

    End Function

End Module
