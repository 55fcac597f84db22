Imports System.IO
Imports System.Text

''' <summary>Layout editing (F4 and its button) and the DR300 settings form.</summary>
<TestFixture>
Public Class LayoutTests
    ''' <summary>
    ''' One layout file with three fields, in this order, serves both the F4 and the settings tests.
    ''' </summary>
    <SetUp>
    Public Sub SetUp()
        Reset()
        AddLayout("01_tag.mllay", "JAN1-CODE", "発行枚数", "変換年月")
    End Sub

    <Test>
    Public Sub F4WithTheDR300OpensItsSettingsFormOnTheLayouts()
        ' A DR300.xml in the label folder makes F4 open the frmDR300 settings form on the layouts
        ' instead of starting the layout tool.
        File.WriteAllText(Path.Combine(LabelDir, "DR300.xml"), "<XmlData><XmlPort>x</XmlPort></XmlData>")
        Dim lstLayouts As New List(Of Object)
        Dim lstNames As New List(Of Object)
        ' Runs against the settings form that F4 shows. It collects the layout list, reads the
        ' fields of the first layout and ends with btn01, which hides the form.
        DialogActions.Enqueue(Sub(dlg As Form)
                                  Dim frmSet As frmDR300 = DirectCast(dlg, frmDR300)
                                  lstLayouts.AddRange(frmSet.cboLayout.Items.Cast(Of Object))
                                  frmSet.cboLayout.SelectedIndex = 0
                                  Invoke(frmSet, "btnGetInfo_Click", Nothing, EventArgs.Empty)
                                  lstNames.AddRange(frmSet.dgvItemInfo.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("ItemName").Value))
                                  Invoke(frmSet, "btn01_Click", Nothing, EventArgs.Empty)
                              End Sub)
        Dim frm As TagPrintForm = StartForm()
        Try
            Press(frm, Keys.F4)
            ' Layout names are listed with two leading spaces, and DR300.xml itself is not listed.
            Assert.AreEqual({"  01_tag.mllay"}, lstLayouts)
            ' Field names follow the order of the lines in the layout file.
            Assert.AreEqual({"JAN1-CODE", "発行枚数", "変換年月"}, lstNames.Take(3))
        Finally
            frm.Close()
        End Try
    End Sub

    <Test>
    Public Sub TheButtonStartsTheLayoutToolOrSaysItIsMissing()
        Dim frm As TagPrintForm = StartForm()
        Try
            ' Without LKanri.exe in the label folder, the button only shows a message.
            frm.btn04.PerformClick()
            Assert.AreEqual({"アプリケーション LKanri.exe がありません"}, Messages)
            ' Once the built layout tool is copied in, a second click starts it and adds no new
            ' message.
            File.Copy(Path.Combine(Root, "stubs", "LKanri", "bin", "Release", "net48", "LKanri.exe"), Path.Combine(LabelDir, "LKanri.exe"))
            frm.btn04.PerformClick()
            Assert.AreEqual(1, Messages.Count)
        Finally
            frm.Close()
        End Try
    End Sub

    Private Function OpenSettings() As frmDR300
        ' Builds the settings form without F4, adding the same padded layout entry that F4 lists.
        ' It shows the form so its load code runs before the handlers are invoked.
        Dim frmSet As New frmDR300(New AxMLMECONTROLLib.AxMLmeControl)
        frmSet.cboLayout.Items.Add("  01_tag.mllay")
        frmSet.cboLayout.SelectedIndex = 0
        frmSet.Show()
        Pump(100)
        Return frmSet
    End Function

    <Test>
    Public Sub ReadSaveAndLoadBackTheFieldsAndMedia()
        Dim frmSet As frmDR300 = OpenSettings()
        Try
            Invoke(frmSet, "btnGetInfo_Click", Nothing, EventArgs.Empty)
            With frmSet.dgvItemInfo
                ' The three fields read from the layout get the kinds 71, none and 10. The third
                ' field's PosV is then set to 0300 so the save can be checked.
                Assert.AreEqual({"71", Nothing, "10"}, .Rows.Cast(Of DataGridViewRow).Take(3).Select(Function(r) r.Cells("ItemType").Value))
                .Rows(2).Cells("PosV").Value = "0300"
            End With
            frmSet.txtMedia_00.Text = "080"
            ' Yes answers the save confirmation. The fields go to a Shift_JIS .DR300Field file
            ' with tab-separated columns, and the paper settings go to a .DR300Media file of 16
            ' CRLF-separated parts.
            Answers.Enqueue(DialogResult.Yes)
            Invoke(frmSet, "btnSave_Click", Nothing, EventArgs.Empty)
            Assert.AreEqual("設定値を保存しました。", Messages.Last)
            Dim strField As String = File.ReadAllText(Path.Combine(LabelDir, "01_tag.DR300Field"), Encoding.GetEncoding("Shift_JIS"))
            StringAssert.Contains("変換年月" & vbTab & "10" & vbTab & "0" & vbTab & "0300" & vbTab, strField)
            StringAssert.Contains(vbCrLf & "発行枚数" & vbTab, strField)
            Assert.AreEqual(16, File.ReadAllText(Path.Combine(LabelDir, "01_tag.DR300Media")).Split({vbCrLf}, StringSplitOptions.None).Length)

            ' Clearing the grid and the paper size first shows that load reads both back from the
            ' files.
            frmSet.dgvItemInfo.Rows.Clear()
            frmSet.txtMedia_00.Text = "000"
            Invoke(frmSet, "btnLoad_Click", Nothing, EventArgs.Empty)
            Assert.AreEqual("変換年月", frmSet.dgvItemInfo.Rows(2).Cells("ItemName").Value)
            Assert.AreEqual("0300", frmSet.dgvItemInfo.Rows(2).Cells("PosV").Value)
            Assert.AreEqual("080", frmSet.txtMedia_00.Text)

            ' btn01 only hides the form, so Finally still disposes it.
            Invoke(frmSet, "btn01_Click", Nothing, EventArgs.Empty)
            Assert.False(frmSet.Visible)
        Finally
            frmSet.Dispose()
        End Try
    End Sub

    <Test>
    Public Sub SaveIsRefusedForPaperSizeZeroOrNoFieldsAndLoadNeedsTheFieldFile()
        Dim frmSet As frmDR300 = OpenSettings()
        Try
            ' Three refusals come in turn: a paper size of zero, then no fields read, then loading
            ' with no field file. None of them writes the field file.
            Invoke(frmSet, "btnSave_Click", Nothing, EventArgs.Empty)
            frmSet.txtMedia_00.Text = "080"
            Invoke(frmSet, "btnSave_Click", Nothing, EventArgs.Empty)
            Invoke(frmSet, "btnLoad_Click", Nothing, EventArgs.Empty)
            Assert.AreEqual(3, Messages.Count)
            StringAssert.StartsWith("用紙サイズがゼロです", Messages(0))
            StringAssert.StartsWith("印字項目内容が設定されていません", Messages(1))
            StringAssert.EndsWith("01_tag.DR300Field のフィールド設定ファイルは在りません", Messages(2))
            Assert.False(File.Exists(Path.Combine(LabelDir, "01_tag.DR300Field")))
        Finally
            frmSet.Dispose()
        End Try
    End Sub
End Class
