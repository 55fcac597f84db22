' Stand-in for the label layout ActiveX control AxMLMECONTROLLib.AxMLmeControl, which can't be had
' here. Its layout file (.mllay) is read as Shift_JIS text: each line of ten or more
' comma-separated columns is one input field (column 0 name, 2 position, 3 width, 9 character kind).
Namespace AxMLMECONTROLLib
    Public Class AxMLmeControl
        Inherits Control

        Public Property LayoutFile As String = ""

        ' Returns 0 with the count and the entries of the layout's input fields, -1 when the file
        ' can't be read.
        Public Function GetInputFields(ByRef intItems As Integer, ByRef varItems As Object) As Integer
            Dim lstItems As New List(Of String)
            Try
                For Each strLine As String In IO.File.ReadAllLines(LayoutFile, System.Text.Encoding.GetEncoding("Shift_JIS"))
                    If strLine.Split(","c).Length >= 10 Then lstItems.Add(strLine)
                Next
            Catch ex As Exception
                Return -1
            End Try
            intItems = lstItems.Count
            varItems = lstItems.ToArray
            Return 0
        End Function
    End Class
End Namespace
