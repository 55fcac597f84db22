''' <summary>
''' Checks what the main window shows after start-up, namely its header captions, the layouts found
''' in the label folder listed with two leading spaces, two supplier entries for two brands and the
''' default data choice, and that init refuses a second-row JAN header that is not two digits.
''' </summary>
<TestFixture>
Public Class StartTests
    <SetUp>
    Public Sub SetUp()
        Reset()
    End Sub

    <Test>
    Public Sub MainWindowShowsHeaderLayoutsAndBrands()
        Exec("INSERT INTO MAKER (KAISYA, CD, NM) VALUES (1, 5, 'ブランドA'), (1, 7, 'ブランドB')")
        AddLayout("01_tag.mllay", "JAN1-CODE")
        Dim frm As TagPrintForm = StartForm()
        Try
            Assert.AreEqual("タ グ 発 行", frm.CntHP.mcntHP_NAME(0))
            Assert.AreEqual("DRAMEMEX", frm.CntHP.mcntHP_NAME(1))
            Assert.AreEqual("担当者", frm.CntHP.mcntHP_NAME(9))
            Assert.AreEqual("担当者", frm.CntHP.Controls("lblHP9").Text)
            Assert.AreEqual({"  01_tag.mllay"}, frm.cboLayout.Items.Cast(Of Object).ToArray)
            Assert.AreEqual(2, frm.cboSiire_From.Items.Count)
            Assert.AreEqual("　仕　入", frm.cboData.Text)
            Assert.IsEmpty(Messages)
        Finally
            frm.Close()
        End Try
    End Sub

    <Test>
    Public Sub StartIsRefusedWhenTheJanHeaderIsNotTwoDigits()
        ' A three-digit header makes fncInitDB return a message while start-up itself still
        ' succeeds; putting 21 back makes the next init return empty.
        Exec("UPDATE SNAME SET VALUE2 = 123 WHERE MAIN = 999 AND SUB = 48")
        Assert.True(fncStartMain())
        StringAssert.StartsWith("２段目のＪＡＮコード作成パラメータ", fncInitDB())
        Exec("UPDATE SNAME SET VALUE2 = 21 WHERE MAIN = 999 AND SUB = 48")
        Assert.AreEqual("", fncInitDB())
        ' This test runs start-up itself, so it closes the program's connection here rather than
        ' in a teardown.
        gobjCommDB.mcnnMate.Close()
    End Sub
End Class
