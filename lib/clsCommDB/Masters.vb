Imports clsCommDB.modDB

' The shop masters. Each reads its table through mcnnMate by the keys its caller sets.

Namespace clsCommDB
    ''' <summary>What every master holds: the connection and the common object the program hands it.</summary>
    Public MustInherit Class mclsMaster
        Public mcnnMate As DbConnection
        Public mobjcommDB As mclsCommDB
    End Class
End Namespace

Namespace clsTANTO
    ''' <summary>Staff (TANTO).</summary>
    Public Class mclsTANTO
        Inherits clsCommDB.mclsMaster

        Public mintKAISYA As Integer
        Public mlngCD As Long
        Public mstrTANTO_Name As String = ""
        Public mintLevel As Integer
        Public mintPassWord As Integer

        ''' <summary>True when staff mlngCD of company mintKAISYA is found, with its name, level and password.</summary>
        Public Function fncTANTO_Check() As Boolean
            Dim dtb As DataTable = fncQuery(mcnnMate, "SELECT NM, TLEVEL, PASSWORD FROM TANTO WHERE KAISYA = @p0 AND CD = @p1", mintKAISYA, mlngCD)
            If dtb Is Nothing OrElse dtb.Rows.Count = 0 Then Return False
            mstrTANTO_Name = dtb.Rows(0)("NM").ToString
            mintLevel = CInt(dtb.Rows(0)("TLEVEL"))
            mintPassWord = CInt(dtb.Rows(0)("PASSWORD"))
            Return True
        End Function
    End Class
End Namespace

Namespace clsTENPO
    ''' <summary>Stores (TENPO).</summary>
    Public Class mclsTENPO
        Inherits clsCommDB.mclsMaster

        Public mintKAISYA As Integer

        ''' <summary>Fills the code and name table with the company's stores in code order.</summary>
        Public Function fncSQL_DataTable_Index_Get(ByVal dtb As DataTable) As Boolean
            Return fncFill(mcnnMate, dtb, "SELECT CD, NM FROM TENPO WHERE KAISYA = @p0 ORDER BY CD", mintKAISYA)
        End Function
    End Class
End Namespace

Namespace clsMAKER
    ''' <summary>Brands (MAKER).</summary>
    Public Class mclsMAKER
        Inherits clsCommDB.mclsMaster

        Public mintKaisya As Integer

        ''' <summary>Fills the code and name table with the company's brands in code order.</summary>
        Public Function fncSQL_DataTable_Index_Get(ByVal dtb As DataTable) As Boolean
            Return fncFill(mcnnMate, dtb, "SELECT CD, NM FROM MAKER WHERE KAISYA = @p0 ORDER BY CD", mintKaisya)
        End Function
    End Class
End Namespace

Namespace clsSIIRE
    ''' <summary>Suppliers (SIIRE); the program reads them with its own SQL.</summary>
    Public Class mclsSIIRE
        Inherits clsCommDB.mclsMaster
    End Class
End Namespace

Namespace clsSYOHN
    ''' <summary>Items (SYOHN); the program reads them with its own SQL.</summary>
    Public Class mclsSYOHN
        Inherits clsCommDB.mclsMaster

        Public mintSyohnTenpoLock As Integer
    End Class
End Namespace

Namespace clsBUMON
    ''' <summary>Departments (BUMON).</summary>
    Public Class mclsBUMON
        Inherits clsCommDB.mclsMaster

        Public Structure Data
            Public mintKAISYA As Integer
            Public mintCD As Integer
            Public mintTAXNO As Integer
        End Structure

        Public mudtBUMON(0) As Data

        ''' <summary>True when the department keyed in mudtBUMON(0) is found, with its tax class.</summary>
        Public Function fnc部門_get() As Boolean
            Dim dtb As DataTable = fncQuery(mcnnMate, "SELECT TAXNO FROM BUMON WHERE KAISYA = @p0 AND CD = @p1", mudtBUMON(0).mintKAISYA, mudtBUMON(0).mintCD)
            If dtb Is Nothing OrElse dtb.Rows.Count = 0 Then Return False
            mudtBUMON(0).mintTAXNO = CInt(dtb.Rows(0)("TAXNO"))
            Return True
        End Function
    End Class
End Namespace

Namespace clsSNAME
    ''' <summary>Names and parameters (SNAME), keyed by company, main and sub code.</summary>
    Public Class mclsSNAME
        Inherits clsCommDB.mclsMaster

        Public Structure Data
            Public mintKAISYA As Integer
            Public mintMAIN As Integer
            Public mlngSUB As Long
            Public mdecVALUE1 As Decimal
            Public mdecVALUE2 As Decimal
            Public mstrNM As String
        End Structure

        Public mudtSNAME(0) As Data
        Public mintKaisya As Integer
        Public mintMain As Integer
        Public mlngSub As Long
        Public mintFromMain As Integer
        Public mintToMain As Integer
        Public mlngFromSub As Long
        Public mlngToSub As Long
        Public mstrSname_Name As String = ""

        Private Const C_SELECT As String = "SELECT KAISYA, MAIN, SUB, VALUE1, VALUE2, NM FROM SNAME "

        Private Function fncData(row As DataRow) As Data
            Dim udt As Data
            udt.mintKAISYA = CInt(row("KAISYA"))
            udt.mintMAIN = CInt(row("MAIN"))
            udt.mlngSUB = CLng(row("SUB"))
            udt.mdecVALUE1 = CDec(row("VALUE1"))
            udt.mdecVALUE2 = CDec(row("VALUE2"))
            udt.mstrNM = row("NM").ToString
            Return udt
        End Function

        ''' <summary>Reads the row keyed in mudtSNAME(0) into it; False, with its values cleared, when missing.</summary>
        Public Function fncその他名_get() As Boolean
            Dim dtb As DataTable
            With mudtSNAME(0)
                dtb = fncQuery(mcnnMate, C_SELECT & "WHERE KAISYA = @p0 AND MAIN = @p1 AND SUB = @p2", .mintKAISYA, .mintMAIN, .mlngSUB)
                If dtb Is Nothing OrElse dtb.Rows.Count = 0 Then
                    .mdecVALUE1 = 0
                    .mdecVALUE2 = 0
                    .mstrNM = ""
                    Return False
                End If
            End With
            mudtSNAME(0) = fncData(dtb.Rows(0))
            Return True
        End Function

        ''' <summary>Reads the rows of the main and sub ranges into mudtSNAME, in code order; False when none.</summary>
        Public Function fncその他名複数_get() As Boolean
            Dim dtb As DataTable = fncQuery(mcnnMate, C_SELECT & "WHERE KAISYA = @p0 AND MAIN BETWEEN @p1 AND @p2 AND SUB BETWEEN @p3 AND @p4 ORDER BY MAIN, SUB",
                                            mintKaisya, mintFromMain, mintToMain, mlngFromSub, mlngToSub)
            If dtb Is Nothing OrElse dtb.Rows.Count = 0 Then
                ReDim mudtSNAME(0)
                Return False
            End If
            ReDim mudtSNAME(dtb.Rows.Count - 1)
            For i As Integer = 0 To dtb.Rows.Count - 1
                mudtSNAME(i) = fncData(dtb.Rows(i))
            Next
            Return True
        End Function

        ''' <summary>Sets mstrSname_Name to the name of mintMain / mlngSub, blank when missing.</summary>
        Public Function fncSname_Check() As Boolean
            Dim dtb As DataTable = fncQuery(mcnnMate, "SELECT NM FROM SNAME WHERE KAISYA = @p0 AND MAIN = @p1 AND SUB = @p2", mintKaisya, mintMain, mlngSub)
            mstrSname_Name = ""
            If dtb Is Nothing OrElse dtb.Rows.Count = 0 Then Return False
            mstrSname_Name = dtb.Rows(0)("NM").ToString
            Return True
        End Function

        ''' <summary>Fills the code and name table with the subs from lngCODE_From up of one main (intKUBN 1: names).</summary>
        Public Function fncMainDBTable(ByVal dtb As DataTable, ByVal intMain As Integer, ByVal intKUBN As Long, ByVal lngCODE_From As Long) As Boolean
            Return fncFill(mcnnMate, dtb, "SELECT SUB AS CD, NM FROM SNAME WHERE KAISYA = @p0 AND MAIN = @p1 AND SUB >= @p2 ORDER BY SUB", mintKaisya, intMain, lngCODE_From)
        End Function
    End Class
End Namespace

Namespace clsTAXMF
    ''' <summary>Tax classes (TAXMF): rate RITU1 before the change date ZDATE, RITU2 from it.</summary>
    Public Class mclsTAXMF
        Inherits clsCommDB.mclsMaster

        Public Structure Data
            Public mintCD As Integer
            Public mintZDATE As Integer
            Public mdecRITU1 As Decimal
            Public mdecRITU2 As Decimal
        End Structure

        Public mudtTAXMF(0) As Data
        Public mintKAISYA As Integer
        Public mintCD As Integer
        Public mintZDATE As Integer
        Public mdecRITU1 As Decimal
        Public mdecRITU2 As Decimal

        ''' <summary>True when tax class mintCD is found, with its change date and rates.</summary>
        Public Function fncTAXMF_Check() As Boolean
            Dim dtb As DataTable = fncQuery(mcnnMate, "SELECT ZDATE, RITU1, RITU2 FROM TAXMF WHERE KAISYA = @p0 AND CD = @p1", mintKAISYA, mintCD)
            If dtb Is Nothing OrElse dtb.Rows.Count = 0 Then Return False
            mintZDATE = CInt(dtb.Rows(0)("ZDATE"))
            mdecRITU1 = CDec(dtb.Rows(0)("RITU1"))
            mdecRITU2 = CDec(dtb.Rows(0)("RITU2"))
            mudtTAXMF(0) = New Data With {.mintCD = mintCD, .mintZDATE = mintZDATE, .mdecRITU1 = mdecRITU1, .mdecRITU2 = mdecRITU2}
            Return True
        End Function
    End Class
End Namespace

Namespace clsSYSTM
    ''' <summary>System settings (SYSTM), one row a company.</summary>
    Public Class mclsSYSTM
        Inherits clsCommDB.mclsMaster

        Public Structure Data
            Public mintKAISYA As Integer
            ''' <summary>Rounding: 0 truncate, 1 round half up, 2 round up.</summary>
            Public mintHASU As Integer
        End Structure

        Public mudtSYSTM(0) As Data

        Public Sub subシステム_Clear_All()
            ReDim mudtSYSTM(0)
        End Sub

        ''' <summary>True when the company of mudtSYSTM(0) has its row, read into it.</summary>
        Public Function fncシステム_get() As Boolean
            Dim dtb As DataTable = fncQuery(mcnnMate, "SELECT HASU FROM SYSTM WHERE KAISYA = @p0", mudtSYSTM(0).mintKAISYA)
            If dtb Is Nothing OrElse dtb.Rows.Count = 0 Then Return False
            mudtSYSTM(0).mintHASU = CInt(dtb.Rows(0)("HASU"))
            Return True
        End Function
    End Class
End Namespace

Namespace clsTAGTR
    ''' <summary>Tag issue rows (TAGTR).</summary>
    Public Class mclsTAGTR
        Inherits clsCommDB.mclsMaster

        Public mintKAISYA As Integer
        Public mintTNMTNO As Integer
        Public mstrPGMID As String = ""
        Public mintS_DATE As Integer
        Public mintTENPO As Integer
        Public mintDENPNO As Integer
        Public mintKUBN As Integer
        Public mintSIIRE As Integer
        Public mintDENP As Integer
        Public mintSEQ As Integer
        Public mintGYO As Integer
        Public mintMGYO As Integer

        ''' <summary>Runs the query into a new table handed back in dtb, so that a grid bound to it shows the rows; the row count, -1 on error.</summary>
        Public Function FncSQL_DataTable_EXEC(ByVal strSQL As String, ByRef dtb As DataTable) As Integer
            Dim dtbNew As DataTable = fncQuery(mcnnMate, strSQL)
            If dtbNew Is Nothing Then Return -1
            dtb = dtbNew
            Return dtb.Rows.Count
        End Function

        ''' <summary>
        ''' Records the keyed row as issued today with the copies given, and the terminal and program
        ''' that issued it; blnCancel True takes the issue back (HDATE 0). False on error.
        ''' </summary>
        Public Function fncUpDateHDATE(ByVal intKOSU As Integer, ByVal blnCancel As Boolean) As Boolean
            Dim intHDATE As Integer = 0
            If Not blnCancel Then
                mobjcommDB.pfcGetSysdate()
                intHDATE = mobjcommDB.mintSYSDATE
            End If
            Return fncExecute(mcnnMate, "UPDATE TAGTR SET HDATE = @p0, HKOSU = @p1, TNMTNO = @p2, PGMID = @p3" &
                              " WHERE KAISYA = @p4 AND S_DATE = @p5 AND TENPO = @p6 AND DENPNO = @p7 AND KUBN = @p8" &
                              " AND SIIRE = @p9 AND DENP = @p10 AND SEQ = @p11 AND GYO = @p12 AND MGYO = @p13",
                              intHDATE, intKOSU, mintTNMTNO, mstrPGMID, mintKAISYA, mintS_DATE, mintTENPO, mintDENPNO,
                              mintKUBN, mintSIIRE, mintDENP, mintSEQ, mintGYO, mintMGYO) >= 0
        End Function
    End Class
End Namespace
