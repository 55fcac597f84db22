Imports System.IO
Imports System.Reflection
Imports Npgsql

''' <summary>
''' The test database (made anew for each test from the shipped SQL), the settings files beside
''' this executable, and the answers to the modal dialogs the program opens.
''' </summary>
Public Module TestEnv
    Public ReadOnly Dir As String = Application.StartupPath
    Public ReadOnly LabelDir As String = Path.Combine(Dir, "Label")
    Public ReadOnly ConnStr As String = "Host=" & If(Environment.GetEnvironmentVariable("PGHOST"), "localhost") &
        ";Port=" & If(Environment.GetEnvironmentVariable("PGPORT"), "54329") & ";Username=postgres;Pooling=false;Database=labelprinter_test"
    ''' <summary>The project's root, above tests/LabelPrinterApp.Tests/bin/Release/net48.</summary>
    Public ReadOnly Root As String = Path.GetFullPath(Path.Combine(Dir, "..", "..", "..", "..", ".."))
    Private ReadOnly CommonIni As String = File.ReadAllText(Path.Combine(Root, "src", "Ini", "共通設定.xml"))
    Private ReadOnly MyIni As String = File.ReadAllText(Path.Combine(Root, "src", "Ini", "DRAMEMEX_タグ印刷.xml"))

    ''' <summary>What each message box said, in order.</summary>
    Public Messages As New List(Of String)
    ''' <summary>The answers to the next message boxes; OK or Yes when none is left.</summary>
    Public Answers As New Queue(Of DialogResult)
    ''' <summary>What to do with the next other modal dialogs, in order.</summary>
    Public DialogActions As New Queue(Of Action(Of Form))
    Private Answered As New HashSet(Of Form)
    Private WithEvents tmrDialogs As New Timer With {.Interval = 50}

    Private Sub tmrDialogs_Tick(sender As Object, e As EventArgs) Handles tmrDialogs.Tick
        Answered.RemoveWhere(Function(f) Not f.Visible)
        For Each frm As Form In Application.OpenForms.Cast(Of Form).ToList
            If Not frm.Modal OrElse Not frm.Visible OrElse Not Answered.Add(frm) Then Continue For
            If frm.GetType.Name = "MessageBoxForm" Then
                Messages.Add(CStr(frm.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(frm)))
                Dim ans As DialogResult = If(Answers.Count > 0, Answers.Dequeue, DialogResult.OK)
                If ans = DialogResult.OK AndAlso Not frm.Controls.OfType(Of Button).Any(Function(b) b.DialogResult = DialogResult.OK) Then ans = DialogResult.Yes
                frm.DialogResult = ans
            ElseIf DialogActions.Count = 0 Then
                Answered.Remove(frm)
            Else
                DialogActions.Dequeue()(frm)
            End If
        Next
    End Sub

    ''' <summary>A fresh database and settings files, and the program's globals as at start.</summary>
    Public Sub Reset(Optional ByVal strCommonChange As String = "")
        Using cnn As New NpgsqlConnection(ConnStr.Replace("labelprinter_test", "postgres"))
            cnn.Open()
            Using cmd As New NpgsqlCommand("DROP DATABASE IF EXISTS labelprinter_test WITH (FORCE)", cnn)
                cmd.ExecuteNonQuery()
                cmd.CommandText = "CREATE DATABASE labelprinter_test"
                cmd.ExecuteNonQuery()
            End Using
        End Using
        Exec(File.ReadAllText(Path.Combine(Dir, "Sql", "LabelPrinter.sql")))
        Dim lstPairs As New List(Of String) From {"Xmlオラクル", ConnStr, "Xml実行チェック", "False"}
        For Each strPair As String In strCommonChange.Split({";"c}, StringSplitOptions.RemoveEmptyEntries)
            lstPairs.AddRange(strPair.Split("="c))
        Next
        File.WriteAllText(Path.Combine(Dir, "Ini", "共通設定.xml"), SetElements(CommonIni, lstPairs.ToArray))
        File.WriteAllText(Path.Combine(Dir, "Ini", "DRAMEMEX_タグ印刷.xml"), MyIni, System.Text.Encoding.GetEncoding("Shift_JIS"))
        If Directory.Exists(LabelDir) Then Directory.Delete(LabelDir, True)
        Directory.CreateDirectory(LabelDir)
        Messages.Clear()
        Answers.Clear()
        DialogActions.Clear()
        tmrDialogs.Start()
        gblnASP = False
        gblnNotKanma = False
        gblnSizeALL = False
        gdtbPrint = Nothing
    End Sub

    ''' <summary>The XML text with the elements named in the name, value pairs set to those values.</summary>
    Private Function SetElements(ByVal strXml As String, ByVal pairs() As String) As String
        For i As Integer = 0 To pairs.Length - 1 Step 2
            strXml = Text.RegularExpressions.Regex.Replace(strXml, "<" & pairs(i) & ">.*</" & pairs(i) & ">|<" & pairs(i) & " />",
                                                           "<" & pairs(i) & ">" & pairs(i + 1) & "</" & pairs(i) & ">")
        Next
        Return strXml
    End Function

    ''' <summary>Sets options of the program's own settings file, as name, value pairs.</summary>
    Public Sub WriteMyIni(ByVal ParamArray pairs() As String)
        Dim strIni As String = Path.Combine(Dir, "Ini", "DRAMEMEX_タグ印刷.xml")
        File.WriteAllText(strIni, SetElements(File.ReadAllText(strIni), pairs), Text.Encoding.GetEncoding("Shift_JIS"))
    End Sub

    ''' <summary>Chooses code lngCD in the next master lookup dialog, after actFirst has looked at it.</summary>
    Public Sub ChooseInLookup(ByVal lngCD As Long, Optional ByVal actFirst As Action(Of Form) = Nothing)
        DialogActions.Enqueue(Sub(dlg As Form)
                                  If actFirst IsNot Nothing Then actFirst(dlg)
                                  Dim dgv As DataGridView = dlg.Controls.OfType(Of DataGridView).Single
                                  dgv.CurrentCell = dgv.Rows.Cast(Of DataGridViewRow).Single(Function(r) CLng(r.Cells("CD").Value) = lngCD).Cells(0)
                                  dlg.AcceptButton.PerformClick()
                              End Sub)
    End Sub

    ''' <summary>Runs SQL on the test database with values as parameters @p0, @p1, ...</summary>
    Public Function Exec(ByVal strSQL As String, ParamArray values() As Object) As Object
        Using cnn As New NpgsqlConnection(ConnStr)
            cnn.Open()
            Using cmd As New NpgsqlCommand(strSQL, cnn)
                For i As Integer = 0 To values.Length - 1
                    cmd.Parameters.AddWithValue("p" & i, values(i))
                Next
                Return cmd.ExecuteScalar
            End Using
        End Using
    End Function

    ''' <summary>One TAGTR row of company 1, store 1, supplier slip 36; changes as column=value pairs.</summary>
    Public Sub AddTag(ByVal intSEQ As Integer, ParamArray changes() As Object)
        Dim cols As New Dictionary(Of String, Object) From {
            {"KAISYA", 1}, {"S_DATE", 20261201}, {"TENPO", 1}, {"DENPNO", 36}, {"KUBN", 0}, {"SIIRE", 10}, {"DENP", 20261201},
            {"SEQ", intSEQ}, {"GYO", 1}, {"MGYO", 1}, {"LABELNO", 1}, {"MAKER", 5}, {"HINBAN", "HB" & intSEQ}, {"JAN", 4901234567894D},
            {"JANNM", "シャツ" & intSEQ}, {"COLONO", 1}, {"COLONM", "RED"}, {"SIZENO", 2}, {"SIZENM", "M"}, {"BUMON", 12},
            {"BUMONNM", "衣料"}, {"HINKUBNNM", "ブランドA"}, {"KOSU", 1}, {"UKIN", 1800D}, {"UKINS", 1980D}, {"DKIN", 900D},
            {"DKINS", 990D}, {"TEIKA", 2000D}, {"CM1", 0}, {"CM2", 0}, {"ITAK", 0}, {"NDATE", 20261205}, {"KISETU", 0},
            {"TANTO", 1}, {"MEMO1", ""}, {"MEMO2", ""}}
        For i As Integer = 0 To changes.Length - 1 Step 2
            cols(CStr(changes(i))) = changes(i + 1)
        Next
        Exec("INSERT INTO TAGTR (" & String.Join(",", cols.Keys) & ") VALUES (" &
             String.Join(",", Enumerable.Range(0, cols.Count).Select(Function(i) "@p" & i)) & ")", cols.Values.ToArray)
    End Sub

    ''' <summary>A layout file of the layout control's stand-in with the given input field names.</summary>
    Public Sub AddLayout(ByVal strName As String, ParamArray fields() As String)
        File.WriteAllLines(Path.Combine(LabelDir, strName), fields.Select(Function(f) f & ",0,100,10,0,0,0,0,0,1").ToArray,
                           System.Text.Encoding.GetEncoding("Shift_JIS"))
    End Sub

    ''' <summary>Opens the main window as the program does and waits until it has been shown.</summary>
    Public Function StartForm() As TagPrintForm
        Dim frm As New TagPrintForm
        frm.Show()
        Pump()
        Return frm
    End Function

    Public Sub Pump(Optional ByVal intMs As Integer = 300)
        Dim dtEnd As Date = Now.AddMilliseconds(intMs)
        Do
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop While Now < dtEnd
    End Sub

    ''' <summary>Calls one of the form's own handlers or methods by name.</summary>
    Public Function Invoke(ByVal obj As Object, ByVal strName As String, ParamArray args() As Object) As Object
        Return obj.GetType.GetMethod(strName, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).Invoke(obj, args)
    End Function

    ''' <summary>Presses a key on the main window, as its KeyDown handler gets it.</summary>
    Public Sub Press(ByVal frm As Form, ByVal key As Keys)
        Invoke(frm, "frmDRAMEMEX_KeyDown", frm, New KeyEventArgs(key))
        Pump(100)
    End Sub

    Public Function Field(ByVal obj As Object, ByVal strName As String) As Object
        Return obj.GetType.GetField(strName, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).GetValue(obj)
    End Function
End Module
