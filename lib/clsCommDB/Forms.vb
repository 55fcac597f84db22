Imports clsCommDB.modDB

Namespace frmMASTER_GET
    ''' <summary>
    ''' The master lookup dialog: lists the codes and names of master mintInMaster (3 stores,
    ''' 5 departments, 8 brands, 13 names of main mintInMasterSub, 14 staff) of company
    ''' mintInKaisya, within condition 1's code range when its flag is on. A choice sets
    ''' mblnOutFlag, mlngOutCD and mstrOutNM; closing without one leaves mblnOutFlag False.
    ''' </summary>
    Public Class mfrmMASTER_GET
        Inherits Form

        ''' <summary>
        ''' The Load query runs on this connection, which must already be open; a failed query
        ''' leaves the grid with no rows instead of raising an error.
        ''' </summary>
        Public mcnnMate As DbConnection
        Public mobjCmn As clsCommDB.mclsCommDB
        ''' <summary>
        ''' Picks the table in Load; any value other than 3, 5, 8, 13 or 14 runs a query that
        ''' returns no rows while mintInKaisya is zero or above.
        ''' </summary>
        Public mintInMaster As Integer
        Public mintInMasterSub As Integer
        Public mintInKaisya As Integer
        ''' <summary>
        ''' Off, the range runs from 0 to Long.MaxValue, so codes below zero never appear; on, the
        ''' From and To values bound it inclusively, e.g. 100 and 199 with name 店舗 list codes 100
        ''' through 199 under the label "店舗 100 ～ 199".
        ''' </summary>
        Public mblnInCond1_Flag As Boolean
        Public mstrInCond1_Name As String = ""
        Public mlngInCond1_From As Long
        Public mlngInCond1_To As Long
        Public mblnInCond2_Flag As Boolean
        Public mstrInCond2_Name As String = ""
        Public mlngInCond2_From As Long
        Public mlngInCond2_To As Long
        ''' <summary>
        ''' Cleared at each Load, so a dialog shown again reports False unless a row is chosen that
        ''' time.
        ''' </summary>
        Public mblnOutFlag As Boolean
        Public mlngOutCD As Long
        Public mstrOutNM As String = ""

        Friend lblCond As New Label With {.Dock = DockStyle.Top}
        ''' <summary>
        ''' One full-row selection and no new-row placeholder make CurrentRow either the chosen data
        ''' row or Nothing.
        ''' </summary>
        Friend WithEvents dgvList As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False,
                                                          .SelectionMode = DataGridViewSelectionMode.FullRowSelect, .MultiSelect = False}
        Friend WithEvents btnOK As New Button With {.Text = "選択", .Dock = DockStyle.Bottom}

        Public Sub New()
            Text = "マスタ検索"
            ClientSize = New Drawing.Size(400, 450)
            StartPosition = FormStartPosition.CenterParent
            ' The grid is added first, so it is docked last and fills only what the top label and
            ' bottom button leave.
            Controls.Add(dgvList)
            Controls.Add(lblCond)
            Controls.Add(btnOK)
            AcceptButton = btnOK
        End Sub

        Private Sub mfrmMASTER_GET_Load(sender As Object, e As EventArgs) Handles Me.Load
            Dim strSQL As String
            Dim lngFrom As Long = 0
            Dim lngTo As Long = Long.MaxValue

            mblnOutFlag = False
            Select Case mintInMaster
                Case 3 : strSQL = "SELECT CD, NM FROM TENPO WHERE KAISYA = @p0 AND CD"
                Case 5 : strSQL = "SELECT CD, NM FROM BUMON WHERE KAISYA = @p0 AND CD"
                Case 8 : strSQL = "SELECT CD, NM FROM MAKER WHERE KAISYA = @p0 AND CD"
                ' SUB is renamed CD so that btnOK_Click reads the same column name for every
                ' master.
                Case 13 : strSQL = "SELECT SUB AS CD, NM FROM SNAME WHERE KAISYA = @p0 AND MAIN = @p3 AND SUB"
                Case 14 : strSQL = "SELECT CD, NM FROM TANTO WHERE KAISYA = @p0 AND CD"
                Case Else : strSQL = "SELECT 0 AS CD, '' AS NM WHERE @p0 < 0 AND 0"
            End Select
            lblCond.Text = ""
            If mblnInCond1_Flag Then
                lngFrom = mlngInCond1_From
                lngTo = mlngInCond1_To
                lblCond.Text = mstrInCond1_Name & " " & lngFrom & " ～ " & lngTo
            End If
            ' Parameters are positional: @p0 the company, @p1 and @p2 the range, @p3 the main
            ' code.
            dgvList.DataSource = fncQuery(mcnnMate, strSQL & " BETWEEN @p1 AND @p2 ORDER BY 1", mintInKaisya, lngFrom, lngTo, mintInMasterSub)
        End Sub

        ''' <summary>
        ''' A click on the button and a double-click on a cell both choose the current row; with an
        ''' empty list the form still closes and mblnOutFlag stays False.
        ''' </summary>
        Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click, dgvList.CellDoubleClick
            If dgvList.CurrentRow IsNot Nothing Then
                mlngOutCD = CLng(dgvList.CurrentRow.Cells("CD").Value)
                ' NM is read with ToString, so a null name comes back as an empty string.
                mstrOutNM = dgvList.CurrentRow.Cells("NM").Value.ToString
                mblnOutFlag = True
            End If
            Close()
        End Sub
    End Class
End Namespace

Namespace FrmMT2_SYOHN_GET
    ''' <summary>The item lookup dialog; the program sets its members at start.</summary>
    Public Class mFrmMT2_SYOHN_GET
        Inherits Form

        Public mcnnMate As DbConnection
        Public mobjCmn As clsCommDB.mclsCommDB
        Public mblnInColorNameType As Boolean
        Public mblnInSizeNameType As Boolean
        Public mbln初期表示 As Boolean = True
    End Class
End Namespace

Namespace LabelTag
    Public Class clsLabelTag
        Public Class typeSATO
            ''' <summary>One tag's data, as the label printers print it.</summary>
            Public Structure Item
                Public lngJAN As Long
                Public lngJAN2 As Long
                Public lngJAN2_UKIN As Long
                Public lngTANTO As Long
                Public intBUMON As Integer
                Public intBUNRI As Integer
                Public intCOLONO As Integer
                Public intDENP As Integer
                Public intGYO As Integer
                Public intITAK As Integer
                Public intKISETU As Integer
                Public intMAISUU As Integer
                Public intMAKER As Integer
                Public intNDATE As Integer
                Public intSIIRE As Integer
                Public intSIZENO As Integer
                Public intTENPO As Integer
                Public intTOKUBAI As Integer
                Public intYYYYMMDD As Integer
                Public decDKIN As Decimal
                Public decDKINS As Decimal
                Public decTEIKA As Decimal
                Public decUKIN As Decimal
                Public decUKINS As Decimal
                Public strBUMON_NM As String
                Public strCM1 As String
                Public strCM2 As String
                Public strCOLOR_NM As String
                Public strHINBAN As String
                Public strKISETU_NM As String
                Public strMAKER_NM As String
                Public strNM As String
                Public strSIIRE_NM As String
                Public strSIZE_NM As String
            End Structure
        End Class
    End Class
End Namespace
