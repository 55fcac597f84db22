' Stand-in for the outside control library cntHaedPanel (the common header panel), which can't be
' had here. It shows the ten header texts mcntHP_NAME(0) to (9) in a row of labels.
Namespace cntHaedPanel
    Public Class cntHeadPanel
        Inherits UserControl

        Public mcntHP_NAME(9) As String
        Private mlblNAME(9) As Label

        ' Clears the texts and lays out one label for each of them.
        Public Sub mcntHP_Init()
            Controls.Clear()
            For i As Integer = 0 To 9
                mcntHP_NAME(i) = ""
                mlblNAME(i) = New Label With {.Name = "lblHP" & i, .AutoSize = True, .Top = If(i < 3, 8, 56)}
                Controls.Add(mlblNAME(i))
            Next
        End Sub

        ' Shows the current texts, each label placed after the one before it.
        Public Sub mcntHP_Disp()
            Dim intLeft As Integer = 8
            For i As Integer = 0 To 9
                If i = 3 Then intLeft = 8
                mlblNAME(i).Text = mcntHP_NAME(i)
                mlblNAME(i).Left = intLeft
                intLeft += mlblNAME(i).PreferredWidth + 12
            Next
        End Sub
    End Class
End Namespace
