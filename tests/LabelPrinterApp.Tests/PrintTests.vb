Imports System.IO
Imports System.Text

''' <summary>DR300 printing (F12, F9) through LabelPrinter and the serial line's stand-in.</summary>
<TestFixture>
Public Class PrintTests
    ''' <summary>
    ''' Path of the file where the serial line's other end writes what it receives; the tests
    ''' compare only its new bytes.
    ''' </summary>
    Private ReadOnly Received As String = Environment.GetEnvironmentVariable("DR300_OUT")
    Private Const ESC As String = ChrW(27)
    ''' <summary>
    ''' Written one per line to the media file at setup, and expected back joined without separators
    ''' after ESC M in each frame.
    ''' </summary>
    Private ReadOnly Media() As String = {"080", "0", "000", "1", "0", "1", "0", "00", "0", "00", "0", "000000", "", "", ""}

    <SetUp>
    Public Sub SetUp()
        Reset()
        File.WriteAllText(Path.Combine(LabelDir, "DR300.xml"), "<XmlData><XmlPort>" & Environment.GetEnvironmentVariable("DR300_TTY") &
                          "</XmlPort><XmlBaudRate>9600</XmlBaudRate><XmlTimeOut>3000</XmlTimeOut></XmlData>")
        AddLayout("01_tag.mllay", "BAIKA-ZEIKOMI", "変換年月")
        File.WriteAllText(Path.Combine(LabelDir, "01_tag.DR300Field"),
                          "SALE" & vbTab & "10" & vbTab & "0" & vbTab & "0100" & vbTab & "050" & vbTab & "9" & vbTab & "00" & vbTab & "1" & vbTab & "1" & vbTab & "0000" & vbTab & vbCrLf &
                          "BAIKA-ZEIKOMI" & vbTab & "10" & vbTab & "1" & vbTab & "0200" & vbTab & "060" & vbTab & "0" & vbTab & "01" & vbTab & "2" & vbTab & "2" & vbTab & "0000" & vbTab & vbCrLf &
                          "変換年月" & vbTab & "10" & vbTab & "0" & vbTab & "0300" & vbTab & "070" & vbTab & "0" & vbTab & "00" & vbTab & "1" & vbTab & "1" & vbTab & "0000" & vbTab & vbCrLf,
                          Encoding.GetEncoding("Shift_JIS"))
        File.WriteAllText(Path.Combine(LabelDir, "01_tag.DR300Media"), String.Join(vbCrLf, Media) & vbCrLf)
        ' Row 1 keeps price 1980 with two copies and row 2 gets price 21000 with one copy, which
        ' gives the two frames the F12 test expects.
        AddTag(1, "KOSU", 2)
        AddTag(2, "UKINS", 21000D)
    End Sub

    Private Function ReceivedSize() As Long
        Return If(File.Exists(Received), New FileInfo(Received).Length, 0)
    End Function

    ''' <summary>
    ''' Polls every 50 ms for up to 5 seconds until intBytes new bytes past lngFrom have arrived,
    ''' then returns everything after lngFrom, so surplus bytes also make the comparison fail.
    ''' </summary>
    Private Function WaitReceived(ByVal lngFrom As Long, ByVal intBytes As Integer) As String
        Dim dtEnd As Date = Now.AddSeconds(5)
        Do While ReceivedSize() < lngFrom + intBytes AndAlso Now < dtEnd
            Threading.Thread.Sleep(50)
        Loop
        Dim bytAll() As Byte = File.ReadAllBytes(Received)
        Return Encoding.ASCII.GetString(bytAll, CInt(lngFrom), bytAll.Length - CInt(lngFrom))
    End Function

    ''' <summary>
    ''' One label's expected frame: STX, ESC A, the media settings, an ESC L record and ESC D data
    ''' per field, the copy count as four digits after ESC Q, then ESC Z and ETX; field 2's record
    ''' carries the price length, 06 for \1,980.
    ''' </summary>
    Private Function Tag(ByVal strPrice As String, ByVal intCopies As Integer) As String
        Return ChrW(2) & ESC & "A" & ESC & "M" & String.Concat(Media) &
            ESC & "L01" & "100010005000004110000" & StrDup(26, "0") & ESC & "D01" & "SALE" &
            ESC & "L02" & "1010200060001" & strPrice.Length.ToString("00") & "220000" & StrDup(26, "0") & ESC & "D02" & strPrice &
            ESC & "L03" & "100030007000003110000" & StrDup(26, "0") & ESC & "D03" & "F12" &
            ESC & "Q" & intCopies.ToString("0000") & ESC & "Z" & ChrW(3)
    End Function

    ''' <summary>Searches, selects every row and prints with F12; what the printer side received.</summary>
    Private Function PrintAllRows(ByVal frm As TagPrintForm, ByVal strExpected As String) As String
        Press(frm, Keys.F11)
        Press(frm, Keys.F5)
        ' Taken after selection, so only the bytes of this F12 print are compared.
        Dim lngStart As Long = ReceivedSize()
        Press(frm, Keys.F12)
        Return WaitReceived(lngStart, strExpected.Length)
    End Function

    <Test>
    Public Sub F12PrintsEachSelectedRowWithItsCopiesAndCompletesIt()
        Dim frm As TagPrintForm = StartForm()
        Try
            Assert.AreEqual("DR300", frm.cboPrinter.Text)
            ' One frame per row, in grid order, each carrying its own copy count rather than being
            ' sent more than once.
            Dim strExpected As String = Tag("\1,980", 2) & Tag("\21,000", 1)
            Assert.AreEqual(strExpected, PrintAllRows(frm, strExpected))
            Assert.IsEmpty(Messages)
            For Each row As DataGridViewRow In frm.dgvTAG.Rows
                Assert.AreEqual(True, CBool(row.Cells("Complete").Value))
            Next
        Finally
            frm.Close()
        End Try
    End Sub

    <Test>
    Public Sub PricesGoWithoutCommasWhenTheSettingsSaySo()
        ' Setting XmlPriceKanma to 1 drops the thousands separators, so the price lengths in the
        ' frames become 05 and 06.
        WriteMyIni("XmlPriceKanma", "1")
        Dim frm As TagPrintForm = StartForm()
        Try
            Dim strExpected As String = Tag("\1980", 2) & Tag("\21000", 1)
            Assert.AreEqual(strExpected, PrintAllRows(frm, strExpected))
        Finally
            frm.Close()
        End Try
    End Sub

    <Test>
    Public Sub MissingMediaFileStopsWithItsMessage()
        File.Delete(Path.Combine(LabelDir, "01_tag.DR300Media"))
        Dim frm As TagPrintForm = StartForm()
        Try
            Press(frm, Keys.F11)
            Press(frm, Keys.F5)
            ' F9 prints as well; with the media file gone it stops at the message and leaves the
            ' row not completed.
            Press(frm, Keys.F9)
            StringAssert.StartsWith("用紙の設定ファイル(DR300Media)が在りません", Messages.Single)
            Assert.False(CBool(frm.dgvTAG.Rows(0).Cells("Complete").Value))
        Finally
            frm.Close()
        End Try
    End Sub
End Class
