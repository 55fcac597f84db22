Namespace cls共通
    ''' <summary>JAN codes.</summary>
    Public Class mClsＪＡＮ管理
        Public mlngInJAN As Long
        Public mlngOutJAN As Long

        ''' <summary>
        ''' Appends the check digit to the 12 digits of mlngInJAN into mlngOutJAN; False when
        ''' mlngInJAN is not 12 digits.
        ''' </summary>
        Public Function fncＪＡＮ_Chk_Add() As Boolean
            Dim strJAN As String = mlngInJAN.ToString
            If mlngInJAN < 0 OrElse strJAN.Length > 12 Then Return False
            strJAN = strJAN.PadLeft(12, "0"c)
            ' Digits in odd places from the right of the full code weigh 3, the others 1.
            Dim intSum As Integer = 0
            For i As Integer = 0 To 11
                intSum += CInt(strJAN.Substring(i, 1)) * If(i Mod 2 = 1, 3, 1)
            Next
            mlngOutJAN = mlngInJAN * 10 + (10 - intSum Mod 10) Mod 10
            Return True
        End Function
    End Class

    ''' <summary>Tax-excluded (Out) and tax-included (In) amounts at the rate mintTAX percent.</summary>
    Public Class mclsTAX
        Public mdecTAXOutData As Decimal
        Public mdecTAXInData As Decimal
        ''' <summary>Rounding of the tax: 0 truncate, 1 round half up, 2 round up.</summary>
        Public mintInType As Integer
        ''' <summary>Decimal places kept.</summary>
        Public mintInKeta As Integer
        Public mintTAX As Integer

        Private Function fncRound(ByVal dec As Decimal) As Decimal
            Dim decUnit As Decimal = CDec(10 ^ mintInKeta)
            Select Case mintInType
                Case 0
                    Return Math.Truncate(dec * decUnit) / decUnit
                Case 1
                    Return Math.Round(dec * decUnit, MidpointRounding.AwayFromZero) / decUnit
                Case Else
                    Return Math.Sign(dec) * Math.Ceiling(Math.Abs(dec) * decUnit) / decUnit
            End Select
        End Function

        ''' <summary>mdecTAXInData from mdecTAXOutData: the amount plus its rounded tax.</summary>
        Public Sub subTAXIN()
            mdecTAXInData = mdecTAXOutData + fncRound(mdecTAXOutData * mintTAX / 100D)
        End Sub

        ''' <summary>mdecTAXOutData from mdecTAXInData: the amount less its rounded tax.</summary>
        Public Sub subTAXOut()
            mdecTAXOutData = mdecTAXInData - fncRound(mdecTAXInData * mintTAX / (100D + mintTAX))
        End Sub
    End Class

    ''' <summary>The password dialog: mintPassWord holds what was entered, 0 when nothing was.</summary>
    Public Class mFrmPassWord
        Inherits Form

        Public mintPassWord As Integer
        Friend WithEvents txtPassWord As New TextBox With {.PasswordChar = "*"c, .Dock = DockStyle.Top}
        Friend WithEvents btnOK As New Button With {.Text = "OK", .Dock = DockStyle.Bottom}

        Public Sub New()
            Text = "パスワード"
            ClientSize = New Drawing.Size(240, 60)
            StartPosition = FormStartPosition.CenterParent
            Controls.Add(txtPassWord)
            Controls.Add(btnOK)
            AcceptButton = btnOK
        End Sub

        Private Sub mFrmPassWord_Load(sender As Object, e As EventArgs) Handles Me.Load
            mintPassWord = 0
            txtPassWord.Text = ""
        End Sub

        Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
            mintPassWord = CInt(Val(txtPassWord.Text))
            Close()
        End Sub
    End Class
End Namespace
