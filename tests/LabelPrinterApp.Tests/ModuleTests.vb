''' <summary>The module helpers for the program's other screens, on the database the tests make.</summary>
<TestFixture>
Public Class ModuleTests
    <SetUp>
    Public Sub SetUp()
        ' Reset makes a fresh database, so these rows must be inserted before fncStartMain and
        ' fncInitDB, which the tests expect to read them into globals.
        Reset()
        Exec("INSERT INTO BUMON (KAISYA, CD, TAXNO) VALUES (1, 12, 2)")
        Exec("INSERT INTO TAXMF (KAISYA, CD, ZDATE, RITU1, RITU2) VALUES (1, 1, 20191001, 8, 10), (1, 2, 20191001, 8, 8)")
        Exec("INSERT INTO SYSTM (KAISYA, HASU) VALUES (1, 1)")
        Exec("INSERT INTO SNAME (KAISYA, MAIN, SUB, NM, VALUE1) VALUES (1, 3, 2, '2026年春', 0), (1, 8, 1, 'RED', 0), (1, 352, 0, '', 3)")
        For i As Integer = 1 To 10
            Exec("INSERT INTO SNAME (KAISYA, MAIN, SUB, NM) VALUES (1, 354, @p0, @p1)", i, If(i = 10, "Zero", ChrW(AscW("A") + i - 1) & "x"))
        Next
        Assert.True(fncStartMain())
        Assert.AreEqual("", fncInitDB())
    End Sub

    <TearDown>
    Public Sub TearDown()
        gobjCommDB.mcnnMate.Close()
    End Sub

    <Test>
    Public Sub InitReadsTheParameters()
        Assert.AreEqual(10D, gdec税率)
        Assert.AreEqual(1, gint端数処理)
        ' Built from the first letters of the MAIN 354 names: code 10 ('Zero') comes first, then
        ' codes 1 to 9 ('Ax' to 'Ix').
        Assert.AreEqual("ZABCDEFGHI", gstr原価変換文字列)
        Assert.AreEqual(3, gint部門変換V1)
        Assert.AreEqual(21, gintJan2Hedda)
    End Sub

    <Test>
    Public Sub TaxByDepartmentDateAndRounding()
        ' Department 12 points at tax row 2, whose rates are both 8, so 1000 is expected to become
        ' 1080.
        Assert.AreEqual(1080D, fncGet税込額(1000, 0, 12, 20261201))
        ' Department 0 takes the 10 percent read at init: 1001 gives 1101.1, and rounding modes 0
        ' and 1 both expect 1101 while mode 2 expects 1102.
        Assert.AreEqual({1101D, 1101D, 1102D}, {fncGet税込額(1001, 0, 0, 20261201), fncGet税込額(1001, 1, 0, 20261201), fncGet税込額(1001, 2, 0, 20261201)})
        ' A date before tax row 1's 20191001 expects 1080, as with that row's first rate, 8.
        Assert.AreEqual(1080D, fncGet税込額(1000, 0, 0, 20190930))
        Assert.AreEqual(1000D, fncGet税抜額(1100, 0, 0, 20261201))
        Assert.AreEqual(1000D, fncGet税抜額(1080, 0, 12, 20261201))
        Assert.IsEmpty(Messages)
        ' Department 99 has no row, so the rate is 0: the amount comes back unchanged and a
        ' message box is shown.
        Assert.AreEqual(1000D, fncGet税込額(1000, 0, 99, 20261201))
        Assert.AreEqual({"税率の取得失敗。 税率 = 0"}, Messages)
    End Sub

    <Test>
    Public Sub SecondRowJansHaveTheCheckDigitOrMinusOne()
        ' Read as header 21, department 0012, price 001980 and check digit 2; a department over
        ' four digits or a price over six digits gives -1.
        Assert.AreEqual(2100120019802L, MakeJAN2(12, 1980))
        Assert.AreEqual(-1L, MakeJAN2(12345, 1980))
        Assert.AreEqual(-1L, MakeJAN2(12, 1234567))
        Assert.AreEqual({2100000019809L, 2100000019809L}, {MakeJAN2_10(1980), MakeJAN2_10(1980.0D)})
        Assert.AreEqual(-1L, MakeJAN2_10(12345678901D))
    End Sub

    <Test>
    Public Sub NameLookups()
        Assert.AreEqual("2026年春", fncGet季節名称(2))
        Assert.AreEqual("RED", fncGetCOLOR_NM(1))
        Assert.AreEqual("", fncGetCOLOR_NM(2))
    End Sub

    <Test>
    Public Sub ByteTrimmingAndNumberParsing()
        ' あ and い count as two bytes each: A, B and あ make 4 bytes, and adding い would make 6,
        ' over the limit of 5.
        Assert.AreEqual("ABあ", fncTrimByteSize("ABあい", 5))
        Assert.AreEqual("あ", fncTrimByteSize("あ", 1))
        Assert.AreEqual({1234, 1030, 0, 0}, {fncCheck_CInt("1,234"), fncCheck_CInt("10:30"), fncCheck_CInt(" "), fncCheck_CInt(Nothing)})
        Assert.AreEqual(1234.5D, fncCheck_CDec("1,234.5"))
    End Sub
End Class
