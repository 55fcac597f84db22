' Loads code-and-name master lists into shared DataTables and looks names up in them. Each loader
' creates its table once, with an Integer CD primary key and a String NM column, refills it from
' the database and, when given a combo, binds it with NM as the display text. fncGetNM_MyTable
' relies on that key to find a name by code. fncGet_DataTable runs a query on the shared
' connection gobjCommDB.mcnnMate into an existing table.
Imports System.Data.Common


Module modH0310MF_Get
    ''' <summary>
    ''' Returned by fncGetNM_MyTable when a code is not in the table. An empty string is returned
    ''' instead when there is no table or when a store code is 0 or 99999.
    ''' </summary>
    Public Const C_NM_NG As String = "未登録"

    ' メーカーマスタ(All)
    Public gdtbMAKER As DataTable
    Public gdtbTANTO As DataTable ' 20200720
    ' テーブル(All)　店舗
    Public gdtbTENPO As DataTable
    ' カラーマスタ 20220609
    Public gdtbCM As DataTable
    Public gdtbKISETU As DataTable  ' 20220708
    Public gdtbSIZE As DataTable ' 20220905

    Public gdtbCOLOR As DataTable ' 20230323

    ''' <summary>
    ''' Creates gdtbTENPO on the first call and keeps the same instance afterwards, so combos
    ''' already bound to it stay bound when it is reloaded. The fill itself is left to gobjTenpo for
    ''' the configured company.
    ''' </summary>
    Public Sub subMF_Index_Get_Tenpo(Optional ByRef ctrl As ComboBox = Nothing)
        Dim wccTENPO_Key(0) As DataColumn
        With gobjTenpo
            .mintKAISYA = gintIni会社
            If gdtbTENPO Is Nothing Then
                gdtbTENPO = New DataTable
                wccTENPO_Key(0) = gdtbTENPO.Columns.Add("CD", GetType(Integer))
                gdtbTENPO.PrimaryKey = wccTENPO_Key
                gdtbTENPO.Columns.Add("NM", GetType(String))
            End If
            .fncSQL_DataTable_Index_Get(gdtbTENPO)
        End With
        If Not ctrl Is Nothing Then
            With ctrl
                .DataSource = gdtbTENPO
                .DisplayMember = "NM"
            End With
        End If
    End Sub

    ''' <summary>
    ''' Fills gdtbMAKER with suppliers through a direct query when gstrMakerSiire equals C_SIIRE,
    ''' and through gobjMaker otherwise. In both cases the table instance is created only once.
    ''' </summary>
    Public Sub subMF_Index_Get_Siire(Optional ByRef ctrl As ComboBox = Nothing)
        Dim wccSiire_Key(0) As DataColumn
        If gdtbMAKER Is Nothing Then
            gdtbMAKER = New DataTable
            wccSiire_Key(0) = gdtbMAKER.Columns.Add("CD", GetType(Integer))
            gdtbMAKER.PrimaryKey = wccSiire_Key
            gdtbMAKER.Columns.Add("NM", GetType(String))
        End If
        ' 仕入先
        If gstrMakerSiire = C_SIIRE Then
            Dim strSQL As String = ""
            ' The connection setting selects the SQL form: values 0 and 1 use NVL, and 2 and 3 use
            ' COALESCE. Both map a null CD to 0 and a null NM to a single space, and ordering by
            ' CD keeps the combo indexes in code order.
            Select Case gobjCommDB.Xml初期設定.XmlDB接続設定
                Case 0, 1
                    strSQL = "select nvl(CD, 0) as CD, nvl(NM, ' ') as NM from SIIRE "
                    strSQL = strSQL & " where KAISYA = " & gintIni会社
                    strSQL = strSQL & " order by CD"

                Case 2, 3
                    strSQL = "select COALESCE(CD, 0) as CD, COALESCE(NM, ' ') as NM from SIIRE "
                    strSQL = strSQL & " where KAISYA = " & gintIni会社
                    strSQL = strSQL & " order by CD"

            End Select

            fncGet_DataTable(strSQL, gdtbMAKER)
        Else

            With gobjMaker
                .mintKaisya = gintIni会社
                .fncSQL_DataTable_Index_Get(gdtbMAKER)
            End With
        End If

        If Not ctrl Is Nothing Then
            With ctrl
                .DataSource = gdtbMAKER
                .DisplayMember = "NM"
            End With
        End If
    End Sub

    ''' <summary>
    ''' dtb is ByRef, so a table created here when the caller passes Nothing is handed back.
    ''' gobjSName fills it for intMainKey, with 1 and 0 passed as the fixed kind and start code.
    ''' </summary>
    Public Sub subMF_Index_Get_その他名(ByRef dtb As DataTable, ByVal intMainKey As Integer, Optional ByRef ctrl As ComboBox = Nothing)
        Dim wccBUMON_Key(0) As DataColumn

        Dim intKUBN As Long
        Dim lngCODE_From As Long
        intKUBN = 1L
        lngCODE_From = 0L
        If dtb Is Nothing Then
            dtb = New DataTable
            wccBUMON_Key(0) = dtb.Columns.Add("CD", GetType(Integer))
            dtb.PrimaryKey = wccBUMON_Key
            dtb.Columns.Add("NM", GetType(String))
        End If
        With gobjSName
            .mintKaisya = gintIni会社
            .fncMainDBTable(dtb, intMainKey, intKUBN, lngCODE_From)
        End With

        If Not ctrl Is Nothing Then
            With ctrl
                .DataSource = dtb
                .DisplayMember = "NM"
            End With

        End If
    End Sub

    ''' <summary>
    ''' For example, looking up 123 in gdtbMAKER returns its NM if a row with CD 123 exists, and 未登録
    ''' if not. Rows.Find needs the table's primary key, which every table created in this module
    ''' has.
    ''' </summary>
    Public Function fncGetNM_MyTable(ByVal dtb As DataTable, ByVal objCD As Object) As String
        Dim objKey(0) As Object, myRow As DataRow

        fncGetNM_MyTable = C_NM_NG


        If dtb Is Nothing Then Return ""
        If dtb Is gdtbTENPO Then
            ' CInt needs objCD to be numeric. In the store table, codes 0 and 99999 give an empty
            ' name rather than 未登録.
            If 0 = CInt(objCD) Or 99999 = CInt(objCD) Then Return ""
        End If

        objKey(0) = objCD
        myRow = dtb.Rows.Find(objKey)
        If Not myRow Is Nothing Then
            fncGetNM_MyTable = myRow.Item("NM").ToString
        End If
    End Function

    ''' <summary>
    ''' Returns True when the query runs and its rows load. Otherwise it shows the exception message
    ''' in a warning box and returns False. The reader and command are released after the Try in
    ''' both cases.
    ''' </summary>
    Public Function fncGet_DataTable(ByVal strSQL As String, ByRef DBTable As DataTable) As Boolean

        fncGet_DataTable = False
        Dim cmdDBCommand As DbCommand = Nothing
        Dim drDBReader As DbDataReader = Nothing

        cmdDBCommand = Nothing
        ' The table is cleared before the query, so a failed query leaves it empty and shows its
        ' error.
        DBTable.Clear()
        Try
            cmdDBCommand = gobjCommDB.mcnnMate.CreateCommand
            With cmdDBCommand
                .CommandText = strSQL
                .Connection = gobjCommDB.mcnnMate
            End With
            drDBReader = cmdDBCommand.ExecuteReader
            ' OverwriteChanges writes the loaded values into both the current and original row
            ' versions. Because of the primary key, a repeated CD updates the existing row rather
            ' than adding another.
            DBTable.Load(drDBReader, LoadOption.OverwriteChanges)
            fncGet_DataTable = True
        Catch ex As Exception
            fncGet_DataTable = False
            MessageBox.Show(ex.Message, "確認", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
        If drDBReader IsNot Nothing AndAlso drDBReader.IsClosed = False Then
            drDBReader.Close()
        End If
        If cmdDBCommand IsNot Nothing Then
            cmdDBCommand.Dispose()
        End If
    End Function

End Module
