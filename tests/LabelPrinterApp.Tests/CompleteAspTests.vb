Imports System.IO

''' <summary>Completing rows, recording them as issued on F1 and F11, and the ASP tag data file.</summary>
<TestFixture>
Public Class CompleteAspTests
    ''' <summary>
    ''' Folder that ASP mode writes its tag data file to; the last test deletes it to reach the
    ''' missing-folder message.
    ''' </summary>
    Private Const ClientDir As String = "/tsclient/c/MATE/Label"
    Private ReadOnly DatFile As String = Path.Combine(ClientDir, "YA0310Tag.Dat")
    ''' <summary>
    ''' Form under test. F1 disposes it itself, so TearDown only closes a form that is still open.
    ''' </summary>
    Private frm As TagPrintForm

    <SetUp>
    Public Sub SetUp()
        ' Every test starts from two unissued rows. Tests that need other common settings call
        ' AddRows again, which resets the database once more.
        AddRows()
        frm = Nothing
    End Sub

    ''' <summary>A fresh database with two unissued rows, the first of 3 copies.</summary>
    Private Sub AddRows(Optional ByVal strCommonChange As String = "")
        ' The common settings change is passed on to Reset as Key=value entries, which StartAsp
        ' joins with semicolons.
        Reset(strCommonChange)
        ' Row 1 gets KOSU 3, which the F1 test expects to find in HKOSU once the row is recorded.
        AddTag(1, "KOSU", 3)
        AddTag(2)
    End Sub

    <TearDown>
    Public Sub TearDown()
        If frm IsNot Nothing AndAlso Not frm.IsDisposed Then frm.Close()
    End Sub

    ''' <summary>
    ''' A row's HDATE stays 0 until the row is recorded as issued.
    ''' </summary>
    Private Function HDATE(ByVal intSEQ As Integer) As Integer
        Return CInt(Exec("SELECT HDATE FROM TAGTR WHERE SEQ = @p0", intSEQ))
    End Function

    ''' <summary>
    ''' Searches with F11, selects only the first row and completes it. Completing only ticks the
    ''' grid cell and writes nothing, so HDATE stays 0 until F1 or F11.
    ''' </summary>
    Private Sub SearchAndCompleteFirstRow()
        frm = StartForm()
        Press(frm, Keys.F11)
        frm.dgvTAG.ClearSelection()
        frm.dgvTAG.Rows(0).Selected = True
        frm.btnComplete.PerformClick()
        Assert.AreEqual({True, False}, {CBool(frm.dgvTAG.Rows(0).Cells("Complete").Value), CBool(frm.dgvTAG.Rows(1).Cells("Complete").Value)})
        Assert.AreEqual(0, HDATE(1))
    End Sub

    <Test>
    Public Sub F1RecordsTheCompletedRowsAndClosesWritingTheStaffBack()
        ' Staff code 0 in the common settings and level 4 in TANTO lead to the checks below, which
        ' find staff 1 and level 4 written back to 共通設定.xml.
        AddRows("Xml担当者=0")
        Exec("UPDATE TANTO SET TLEVEL = 4")
        ChooseInLookup(1)
        SearchAndCompleteFirstRow()
        Answers.Enqueue(DialogResult.Yes)
        ' With Yes queued, F1 closes the form, records only the completed row and leaves the
        ' database connection closed.
        Press(frm, Keys.F1)
        Assert.True(frm.IsDisposed)
        Assert.Greater(HDATE(1), 20260000)
        Assert.AreEqual(3, Exec("SELECT HKOSU FROM TAGTR WHERE SEQ = 1"))
        Assert.AreEqual(0, HDATE(2))
        Dim strIni As String = File.ReadAllText(Path.Combine(Dir, "Ini", "共通設定.xml"))
        StringAssert.Contains("<Xml担当者>1</Xml担当者>", strIni)
        StringAssert.Contains("<Xml担当Level>4</Xml担当Level>", strIni)
        Assert.AreEqual(ConnectionState.Closed, gobjCommDB.mcnnMate.State)
    End Sub

    <Test>
    Public Sub F1AnsweredNoRecordsNothing()
        SearchAndCompleteFirstRow()
        Answers.Enqueue(DialogResult.No)
        Press(frm, Keys.F1)
        Assert.True(frm.IsDisposed)
        Assert.AreEqual(0, HDATE(1))
    End Sub

    ''' <summary>
    ''' F11 first records the completed row, so the search that follows no longer lists it and only
    ''' SEQ 2 remains.
    ''' </summary>
    <Test>
    Public Sub F11RecordsTheCompletedRowsBeforeItsSearch()
        SearchAndCompleteFirstRow()
        Answers.Enqueue(DialogResult.Yes)
        Press(frm, Keys.F11)
        Assert.Greater(HDATE(1), 0)
        Assert.AreEqual(1, frm.dgvTAG.RowCount)
        Assert.AreEqual(2, frm.dgvTAG.Rows(0).Cells("SEQ").Value)
    End Sub

    ''' <summary>
    ''' SYS_TYPE=1 puts the form in tag-file mode, and strSQL can spoil the data first. The old file
    ''' is deleted so that only this run's output is read. F11 searches, F5 selects every row and
    ''' F12 writes the file; an empty array means no file was written.
    ''' </summary>
    Private Function StartAsp(Optional ByVal strCommonChange As String = "", Optional ByVal strSQL As String = "SELECT 0",
                              Optional ByVal ansConfirm As DialogResult = DialogResult.Yes) As String()
        AddRows("XmlSYS_TYPE=1;" & strCommonChange)
        Answers.Enqueue(ansConfirm)
        Exec(strSQL)
        Directory.CreateDirectory(ClientDir)
        File.Delete(DatFile)
        frm = StartForm()
        Press(frm, Keys.F11)
        Press(frm, Keys.F5)
        Press(frm, Keys.F12)
        Return If(File.Exists(DatFile), File.ReadAllLines(DatFile), {})
    End Function

    ''' <summary>
    ''' Two selected rows give two lines of 33 tab-separated fields each. The run also marks the
    ''' rows complete in the grid and hides the printing controls.
    ''' </summary>
    <Test>
    Public Sub AspF12WritesOneLinePerSelectedRowWithTheSecondRowJans()
        Dim strLines() As String = StartAsp()
        Assert.AreEqual({"タグファイル 作成", "データ作成"}, {frm.CntHP.mcntHP_NAME(0), frm.BtnPrint.Text})
        Assert.AreEqual({False, False, False, False}, {frm.GroupBox1.Visible, frm.btn04.Visible, frm.btn07.Visible, frm.BtnTestPrint.Visible})
        Assert.AreEqual(2, strLines.Length)
        Dim strFields() As String = strLines(0).Split(ControlChars.Tab)
        Assert.AreEqual(33, strFields.Length)
        Assert.AreEqual({"3", "HB1", "1980", "1800", "12"}, {strFields(0), strFields(1), strFields(7), strFields(8), strFields(13)})
        Assert.AreEqual("2100120019802", strFields(26))
        Assert.AreEqual(2100120018003L, CLng(frm.dgvTAG.Rows(0).Cells("JAN2_UKIN").Value))
        Assert.True(CBool(frm.dgvTAG.Rows(1).Cells("Complete").Value))
    End Sub

    <Test>
    Public Sub AspStopsOnBadDigitsOrAMissingClientFolderOrACancel()
        ' BUMON 12345 makes the second-tier barcode of row 1 fail, so no file is written.
        Assert.IsEmpty(StartAsp(strSQL:="UPDATE TAGTR SET BUMON = 12345"))
        StringAssert.StartsWith("1行目の２段目バーコードの作成失敗", Messages.Single)
        ' StartAsp replaces frm, so the first form is closed here.
        frm.Close()

        Assert.IsEmpty(StartAsp("Xml実行チェック=True", ansConfirm:=DialogResult.No))
        StringAssert.StartsWith("選択されたデータファイルを作成します", Messages.Last)

        ' The second form stays open, so F12 can be pressed again once the folder is gone.
        Directory.Delete(ClientDir, True)
        Press(frm, Keys.F12)
        StringAssert.StartsWith("ご使用のＰＣに、必要なフォルダー", Messages.Last)
    End Sub
End Class
