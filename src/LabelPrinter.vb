' Builds byte commands for a serial label printer from a label layout, per-layout setting files
' and one grid row, then writes them to the serial port. The constructor asks the layout control
' for its input fields. Set_FieldParam then loads the field settings file, and it must run before
' Set_FieldParamData. A print job is assembled in one byte array that three methods share in
' order: Set_MediaParam starts it with STX and the media block, Set_FieldParamData appends one
' block per field, and Print adds the copy count and ETX and sends it. PortOpen must succeed
' before Print or SendLine.
Imports System.IO.Ports

''' <summary>
''' Holds the layout control, the field lists it reads and the open port, so one instance serves a
''' whole print session; most methods use MLmeControl or gobjSerialPort and throw if they are
''' Nothing.
''' </summary>
Public Class LabelPrinter
    ''' <summary>
    ''' Fixed-width media settings. VBFixedString only pads for VB file I/O, so FixedInit's spaces
    ''' give the widths when the structure is used otherwise.
    ''' </summary>
    Public Structure MediaParam
        <VBFixedString(3)> Public strSize As String  '3    Size
        <VBFixedString(1)> Public str基準方向 As String        '4	基準方向
        <VBFixedString(3)> Public str移動量 As String '5	移動量
        <VBFixedString(1)> Public str用紙種類 As String '6	用紙種類
        <VBFixedString(1)> Public strセンサ As String        '7	センサ
        <VBFixedString(1)> Public strカット As String '8	カット
        <VBFixedString(1)> Public str縦調整方向 As String    '9  縦調整方向
        <VBFixedString(2)> Public str縦調整量 As String '10	縦調整量
        <VBFixedString(1)> Public str横調整方向 As String   '11 横調整方向
        <VBFixedString(2)> Public str横調整量 As String '12	横調整量
        <VBFixedString(1)> Public str排出Cut As String  '13	排出Cut
        <VBFixedString(6)> Public str18_23 As String     '14
        ''' <summary>
        ''' Fills every field with spaces to its declared width, so no field is Nothing.
        ''' </summary>
        Public Sub FixedInit()
            Me.strSize = Space(3)
            Me.str基準方向 = Space(1)
            Me.str移動量 = Space(3)
            Me.str用紙種類 = Space(1)
            Me.strセンサ = Space(1)
            Me.strカット = Space(1)
            Me.str縦調整方向 = Space(1)
            Me.str縦調整量 = Space(2)
            Me.str横調整方向 = Space(1)
            Me.str横調整量 = Space(2)
            Me.str排出Cut = Space(1)
            Me.str18_23 = Space(6)
        End Sub
    End Structure

    ''' <summary>
    ''' One field definition from the field settings file. strName links it to a layout input field,
    ''' or it is the printed text itself when str回転 is "9".
    ''' </summary>
    Public Structure FieldParam
        Public strName As String
        <VBFixedString(2)> Public strType As String           '2 固定項目種類
        <VBFixedString(1)> Public str文字種 As String          '3 文字種
        <VBFixedString(4)> Public str縦位置 As String         '4 縦位置
        <VBFixedString(3)> Public str横位置 As String         '5 横位置
        <VBFixedString(1)> Public str回転 As String          '6 文字回転
        <VBFixedString(2)> Public str文字間 As String        '7 文字間
        <VBFixedString(2)> Public str文字数 As String        '8 文字数
        <VBFixedString(1)> Public str縦拡大 As String         '9  縦拡大
        <VBFixedString(1)> Public str横拡大 As String '10 横拡大
        <VBFixedString(4)> Public str18_21 As String
        <VBFixedString(26)> Public str22_47 As String
        ''' <summary>
        ''' Resets to zeros of the declared widths. str文字数 and str22_47 are not read from the
        ''' settings file, so these defaults are what Set_FieldParam leaves in them.
        ''' </summary>
        Public Sub FixedInit()
            Me.strName = ""
            Me.strType = StrDup(2, "0")
            Me.str文字種 = StrDup(1, "0")
            Me.str縦位置 = StrDup(4, "0")
            Me.str横位置 = StrDup(3, "0")
            Me.str回転 = StrDup(1, "0")
            Me.str文字間 = StrDup(2, "0")
            Me.str文字数 = StrDup(2, "0")
            Me.str縦拡大 = StrDup(1, "0")
            Me.str横拡大 = StrDup(1, "0")
            Me.str18_21 = StrDup(4, "0")
            Me.str22_47 = StrDup(26, "0")
        End Sub
        ''' <summary>
        ''' Concatenates the stored fields in printer order, but writes the character count from
        ''' intKeta as two digits instead of str文字数. For example, intKeta 5 gives "05"; a count over
        ''' 99 gives three digits and lengthens the string by one.
        ''' </summary>
        Public Function GetParamStr(intKeta As Integer) As String
            Dim strWork As String

            strWork = ""
            strWork &= strType       '1 項目種
            strWork &= str文字種        '2 文字種
            strWork &= str縦位置               '3 縦位置
            strWork &= str横位置               '4 横位置
            strWork &= str回転        '5 文字回転
            strWork &= str文字間       '6 文字間
            strWork &= intKeta.ToString("00")  '7 文字数
            strWork &= str縦拡大        '8 縦拡大
            strWork &= str横拡大       '9 横拡大
            strWork &= str18_21       '10
            strWork &= str22_47       '11

            Return strWork
        End Function
    End Structure

    ''' <summary>
    ''' One input field from the layout control: name, position, digit count (intKeta, used by
    ''' GetData for padding) and column 9 of the control's record.
    ''' </summary>
    Public Structure ItemForm
        Public strName As String
        Public strPos As String
        Public intKeta As Integer
        Public strMoji As String
    End Structure

    ''' <summary>
    ''' Filled by the control constructor; Set_FieldParamData looks fields up here by name.
    ''' </summary>
    Public glstItemForm As New List(Of ItemForm)
    Public MLmeControl As AxMLMECONTROLLib.AxMLmeControl

    ''' <summary>
    ''' Frame and command prefixes: STX opens the job in Set_MediaParam, ESC starts each command,
    ''' ETX closes the job in Print.
    ''' </summary>
    Dim mstrSTX As String = Chr(&H2)
    Dim mstrETX As String = Chr(&H3)
    Dim mstrESC As String = Chr(&H1B)

    Public gobjSerialPort As SerialPort
    ''' <summary>
    ''' Rebuilt by Set_FieldParam. The position of an entry in this list gives the two-digit number
    ''' in its ESC L and ESC D commands.
    ''' </summary>
    Public glstFieldParam As New List(Of FieldParam)

    ''' <summary>
    ''' When True, GetData formats prices with "#0" and no thousands separators.
    ''' </summary>
    Public gblnNotKanma As Boolean = False

    ''' <summary>
    ''' Leaves MLmeControl as Nothing, so the layout-based methods throw until it is set.
    ''' </summary>
    Public Sub New()

    End Sub
    ''' <summary>
    ''' Reads the layout's input fields into glstItemForm at once; the result code is dropped, so on
    ''' failure the list stays empty.
    ''' </summary>
    Public Sub New(ctlMLme As AxMLMECONTROLLib.AxMLmeControl)
        Me.New
        MLmeControl = ctlMLme

        Me.GetLabelInfo(glstItemForm)
    End Sub


    ''' <summary>
    ''' Returns the control's result code; only on 0 are records added. Each record is
    ''' comma-separated and must have at least ten columns, or indexing throws. Val takes the
    ''' leading number of column 3, so "12abc" gives 12 and text gives 0.
    ''' </summary>
    Public Function GetLabelInfo(lstItemForm As List(Of ItemForm)) As Integer
        Dim intReturn As Integer = -1
        Dim intItems As Integer = 0
        Dim varItems As Object = Nothing
        Dim udt As New ItemForm
        intReturn = MLmeControl.GetInputFields(intItems, varItems)
        If intReturn = 0 Then
            Dim strItems() As String = varItems
            Dim strItem As String
            Dim strAry() As String
            ' udt is a structure, so Add stores a copy and reusing it for the next record is
            ' harmless.
            For Each strItem In strItems
                strAry = strItem.Split(",")
                udt.strName = strAry(0)
                udt.strPos = strAry(2)
                udt.intKeta = Val(strAry(3))
                udt.strMoji = strAry(9)
                lstItemForm.Add(udt)
            Next

        End If
        Return intReturn
    End Function

    ''' <summary>
    ''' Returns the number of fields loaded, 0 when the file is missing, since the list is cleared
    ''' first.
    ''' </summary>
    Public Function Set_FieldParam() As Integer

        Dim strBuf As String = MLmeControl.LayoutFile
        Dim strFieldParamFile As String
        Dim udtFieldParam As New FieldParam

        glstFieldParam.Clear()

        ' The settings file path is the layout path with "mllay" replaced, so it must sit beside
        ' the layout file.
        strFieldParamFile = Replace(strBuf, "mllay", C_DR300_FIELD)

        If My.Computer.FileSystem.FileExists(strFieldParamFile) Then
            '定型項目設定ファイルがある場合
            strBuf = My.Computer.FileSystem.ReadAllText(strFieldParamFile, System.Text.Encoding.GetEncoding("shift_jis"))
            Dim strAry() As String = Split(strBuf, vbNewLine)
            Dim strFieldParam() As String
            ' Stops at Length - 2 so the empty piece after the final CRLF is skipped; a file
            ' without a trailing CRLF also loses its last line. Each line needs at least ten
            ' tab-separated columns.
            For i1 As Integer = 0 To strAry.Length - 2
                strFieldParam = Split(strAry(i1), vbTab)
                ' Reset before each line so str文字数 and str22_47 don't carry values from an earlier
                ' field.
                udtFieldParam.FixedInit()

                udtFieldParam.strName = strFieldParam(0)
                udtFieldParam.strType = strFieldParam(1)
                udtFieldParam.str文字種 = strFieldParam(2)
                udtFieldParam.str縦位置 = strFieldParam(3)
                udtFieldParam.str横位置 = strFieldParam(4)
                udtFieldParam.str回転 = strFieldParam(5)
                udtFieldParam.str文字間 = strFieldParam(6)
                udtFieldParam.str縦拡大 = strFieldParam(7)
                udtFieldParam.str横拡大 = strFieldParam(8)
                udtFieldParam.str18_21 = strFieldParam(9)
                glstFieldParam.Add(udtFieldParam)
            Next

        End If

        Return glstFieldParam.Count
    End Function
    ''' <summary>
    ''' Appends ESC Q with the copy count as four digits, then ESC Z and ETX, to the bytes built by
    ''' Set_MediaParam and Set_FieldParamData, and writes the whole array. For example, 3 copies
    ''' gives "Q0003". A write error shows a message and returns -1.
    ''' </summary>
    Public Function Print(ByRef bytSend() As Byte, int枚数 As Integer) As Integer
        Dim intReturn As Integer = 0
        Dim strPrint As String = mstrESC & "Q" & int枚数.ToString("0000") & mstrESC & "Z" & mstrETX
        Dim bytPrint() As Byte
        Dim bytWork() As Byte
        Dim intBytBefore As Integer = bytSend.Length
        Dim encIso2022 As System.Text.Encoding = System.Text.Encoding.GetEncoding("iso-2022-jp")
        Dim enc As System.Text.Encoding = System.Text.Encoding.Unicode
        ' The array is grown by the command's character count; the encoded bytes are copied into
        ' that space.
        ReDim Preserve bytSend(intBytBefore + strPrint.Length - 1)
        bytWork = enc.GetBytes(strPrint)
        bytPrint = System.Text.Encoding.Convert(enc, encIso2022, bytWork)
        bytPrint.CopyTo(bytSend, intBytBefore)

        Try
            gobjSerialPort.Write(bytSend, 0, bytSend.Length)
        Catch ex As Exception
            intReturn = -1
            MessageBox.Show(ex.Message, "確認", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
        Return intReturn
    End Function

    ''' <summary>
    ''' Starts a new job: ReDim replaces whatever bytSend held with STX, ESC A and an ESC M media
    ''' block. Returns False, leaving bytSend untouched, when the media file is missing.
    ''' </summary>
    Public Function Set_MediaParam(ByRef bytSend() As Byte) As Boolean

        Dim strSend As String = ""
        Dim strBuf As String = MLmeControl.LayoutFile
        Dim strMediaParamFile As String = ""

        strMediaParamFile = Replace(strBuf, "mllay", C_DR300_MEDIA)

        If My.Computer.FileSystem.FileExists(strMediaParamFile) Then
            Dim bytAfter() As Byte
            Dim encIso2022 As System.Text.Encoding
            '媒体設定ファイルがある場合
            Dim strMediaParam As String = My.Computer.FileSystem.ReadAllText(strMediaParamFile)
            Dim strAry() As String = Split(strMediaParam, vbNewLine)

            strSend &= mstrSTX
            strSend &= mstrESC & "A"
            strSend &= mstrESC & "M" & strAry(0) & strAry(1) & strAry(2)
            strSend &= strAry(3)
            strSend &= strAry(4)
            strSend &= strAry(5)
            strSend &= strAry(6)
            strSend &= strAry(7)
            strSend &= strAry(8)
            strSend &= strAry(9)
            strSend &= strAry(10)
            strSend &= strAry(11)
            strSend &= strAry(12)
            strSend &= strAry(13)
            strSend &= strAry(14)

            ' Sized by character count; the ISO-2022-JP bytes are then copied into it from index
            ' 0.
            ReDim bytSend(strSend.Length - 1)
            encIso2022 = System.Text.Encoding.GetEncoding("iso-2022-jp")
            Dim enc As System.Text.Encoding = System.Text.Encoding.Unicode
            Dim bytWork() As Byte = enc.GetBytes(strSend)
            bytAfter = System.Text.Encoding.Convert(enc, encIso2022, bytWork)
            bytAfter.CopyTo(bytSend, 0)
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Appends one block per field to bytSend: ESC L nn, the parameter string, ESC D nn, then the
    ''' data bytes, where nn is the 1-based list position. For example, the first field gives "L01"
    ''' and "D01". Any exception returns -1 and may leave bytSend partly extended.
    ''' </summary>
    Public Function Set_FieldParamData(Cells As DataGridViewCellCollection, ByRef bytSend() As Byte) As Integer
        Dim intReturn As Integer = 0
        Dim intNdx2 As Integer
        Dim strCommand As String = ""
        Dim strData As String
        Dim udtFP As New FieldParam
        Dim intBytBefore As Integer
        Dim strParam As String
        ' SetItemData2 runs before the Try, so a missing column or a bad value there throws to the
        ' caller rather than returning -1.
        Dim udtItem As clsLabelTag.typeSATO.Item = Me.SetItemData2(Cells)
        Dim strSend1 As String = ""
        Dim encIso2022 As System.Text.Encoding = System.Text.Encoding.GetEncoding("iso-2022-jp")
        Dim enc As System.Text.Encoding = System.Text.Encoding.Unicode
        Dim bytWork() As Byte
        Dim bytAfter() As Byte

        Try
            For intNdx1 As Integer = 0 To glstFieldParam.Count - 1
                udtFP = glstFieldParam(intNdx1)
                '発行枚数は別処理
                If udtFP.strName = "発行枚数" Then
                    Continue For
                End If

                strCommand = mstrESC & "L" & (intNdx1 + 1).ToString("00")

                ' A "9" in the rotation field marks fixed text: the field's own name is printed.
                If glstFieldParam(intNdx1).str回転 = "9" Then
                    strData = glstFieldParam(intNdx1).strName
                    strParam = Me.MakeFieldParam_固定文字(glstFieldParam(intNdx1))
                Else
                    ' If no input field matches, intNdx2 ends equal to the count and
                    ' glstItemForm(intNdx2) throws, which the Catch turns into -1.
                    For intNdx2 = 0 To glstItemForm.Count - 1
                        'ラベルフォームと項目名が等しいか
                        If glstFieldParam(intNdx1).strName = glstItemForm(intNdx2).strName Then
                            '等しい場合
                            Exit For
                        End If
                    Next
                    'データ取得
                    strData = Me.GetData(glstItemForm(intNdx2), udtItem)
                    ' The count passed is the data's length in characters, so full-width text
                    ' gives fewer than its byte count.
                    strParam = glstFieldParam(intNdx1).GetParamStr(strData.Length)
                End If

                strSend1 = strCommand & strParam & mstrESC & "D" & (intNdx1 + 1).ToString("00")
                bytWork = enc.GetBytes(strSend1)
                bytAfter = System.Text.Encoding.Convert(enc, encIso2022, bytWork)
                intBytBefore = bytSend.Length
                ReDim Preserve bytSend(intBytBefore + bytAfter.Length - 1)
                bytAfter.CopyTo(bytSend, intBytBefore)

                ' Each character is encoded on its own. ISO-2022-JP writes a double-byte character
                ' as ESC $ B, two code bytes, then an escape back, so bytes 3 and 4 are the
                ' two-byte JIS code. Other characters take their single byte. The printer thus
                ' gets raw JIS codes without escape sequences.
                For Each strWork As Char In strData
                    bytWork = encIso2022.GetBytes(CStr(strWork))
                    If bytWork(0) = 27 Then
                        ReDim Preserve bytSend(bytSend.Length + 1)
                        bytSend(bytSend.Length - 2) = bytWork(3)
                        bytSend(bytSend.Length - 1) = bytWork(4)
                    Else
                        ReDim Preserve bytSend(bytSend.Length)
                        bytSend(bytSend.Length - 1) = bytWork(0)
                    End If
                Next
            Next

            Return 0
        Catch ex As Exception
            Return -1
        End Try

    End Function
    ''' <summary>
    ''' Parameter string for fixed text. The rotation is sent as "0" in place of the marker "9". The
    ''' count is the Shift_JIS byte length of the name: "ABC" gives "03", and two full-width
    ''' characters give "04".
    ''' </summary>
    Private Function MakeFieldParam_固定文字(udtFieldParam As FieldParam) As String
        Dim strWork As String = ""

        strWork &= udtFieldParam.strType                 '2 固定項目種類
        strWork &= udtFieldParam.str文字種               '3 文字種
        strWork &= udtFieldParam.str縦位置               '4 縦位置
        strWork &= udtFieldParam.str横位置               '5 横位置
        strWork &= "0"                                   '6 文字回転
        strWork &= udtFieldParam.str文字間               '7 文字間
        strWork &= System.Text.Encoding.GetEncoding("Shift_JIS").GetByteCount(udtFieldParam.strName).ToString("00")  '8 文字数
        strWork &= udtFieldParam.str縦拡大               '9  縦拡大
        strWork &= udtFieldParam.str横拡大               '10 横拡大
        strWork &= udtFieldParam.str18_21                '18,19,20,21
        ' Matches the zeros Set_FieldParam leaves in str22_47 through FixedInit.
        strWork &= StrDup(26, "0")                       '11以降

        Return strWork

    End Function

#Region "ラベル発行機制御"
    '----------------------------------------------------------------------
    ' 機能      : ポートをオープンし初期設定を行う
    '
    ' 返り値    : 0   : 正常
    '           : 0以外: 異常
    '
    ' 機能説明  : 
    '
    ' 備考      : 
    '----------------------------------------------------------------------
    Public Function PortOpen(strPort As String, intBaudRate As Integer, intTimeOutSend As Integer) As Integer

        ' Holds the exception text so the message box can be shown once after the Try.
        Dim strErDsc As String = Nothing

        Try
            ' 8 data bits, no parity, one stop bit. WriteTimeout is in milliseconds and makes
            ' Print's Write throw when the printer does not accept data in time.
            gobjSerialPort = My.Computer.Ports.OpenSerialPort(strPort, intBaudRate, Parity.None, 8, StopBits.One)
            With gobjSerialPort
                .DtrEnable = True
                .Handshake = Handshake.RequestToSend
                .WriteTimeout = intTimeOutSend
            End With


            Return 0
        Catch ex As Exception
            strErDsc = ex.Message
        End Try

        '通信エラー
        MessageBox.Show(strErDsc, "確認", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Return -1 '異常終了

    End Function

    '----------------------------------------------------------------------
    ' 機能      : ポートをクローズする
    '
    ' 返り値    : 0   : 常に正常終了
    '
    ' 機能説明  : 
    '
    ' 備考      : 
    '----------------------------------------------------------------------
    Public Function PortClose() As Integer
        ' Throws if PortOpen never succeeded, because gobjSerialPort is then Nothing.
        If gobjSerialPort.IsOpen Then
            gobjSerialPort.Close()
        End If
        Return 0
    End Function

    '----------------------------------------------------------------------
    ' 機能      : ポートに指定された文字を出力する
    '
    ' 返り値    : 0     : 処理成功
    '           : 1以上 : 処理失敗
    '
    ' 機能説明  : 
    '
    ' 備考      : 
    '----------------------------------------------------------------------
    Public Function SendLine(shtCode As Short) As Short
        SendLine = 0

        ' CByte is outside the Try, so a code outside 0–255 throws to the caller. A write error
        ' gives 1.
        Dim byt1 As Byte = CByte(shtCode)
        ' The array has two elements, but only the first is written.
        Dim bytCommand(1) As Byte
        bytCommand(0) = byt1

        Try
            gobjSerialPort.Write(bytCommand, 0, 1)
        Catch ex As Exception
            SendLine = 1
        End Try

    End Function
#End Region

#Region "データ取得・変換"
    ''' <summary>
    ''' Maps a layout field name to its text from the item. Unknown names give "". Names starting
    ''' with "R-" and a few others pad to the field's intKeta with spaces or zeros. For example,
    ''' intKeta 6 and 42 give "    42" or "000042"; values longer than intKeta are not cut.
    ''' </summary>
    Private Function GetData(udtItemForm As ItemForm, udtItem As clsLabelTag.typeSATO.Item) As String
        Dim strReturn As String = ""
        ' 1234567 formats as "1,234,567", or as "1234567" with gblnNotKanma.
        Dim strFormat As String = "#,###,##0"
        Dim dec掛率 As Decimal

        If gblnNotKanma Then
            strFormat = "#0"
        End If
        Select Case udtItemForm.strName
            Case "JAN1-CODE"    'JANコード
                strReturn = Format(udtItem.lngJAN, "0000000000000")
            Case "BUMON-CODE"   '部門コード
                strReturn = Format(udtItem.intBUMON, "0000")
            Case "BUMON-CODE-ZERONASI"   '部門コード　ゼロなし
                strReturn = udtItem.intBUMON.ToString
            Case "SIIRE-CODE"   '仕入
                strReturn = Format(udtItem.intSIIRE, "000000")
            Case "MAKER-CODE"   'メーカーコード
                strReturn = Format(udtItem.intMAKER, "000000000")
            Case "MAKER-CODE-ZERONASI"   'メーカーコード　ゼロなし
                strReturn = udtItem.intMAKER.ToString
            Case "JAN1-NAME"    '品名
                strReturn = udtItem.strNM
                ' StrConv Wide turns half-width characters into full-width ones, so each counts as
                ' two bytes in the ISO-2022-JP loop of Set_FieldParamData.
                strReturn = StrConv(strReturn, VbStrConv.Wide)
            Case "BUMON-NAME"   '部門
                strReturn = udtItem.strBUMON_NM
                strReturn = StrConv(strReturn, VbStrConv.Wide)
            Case "SIIRE-NAME"   '仕入
                strReturn = udtItem.strSIIRE_NM
                strReturn = StrConv(strReturn, VbStrConv.Wide)
            Case "MAKER-NAME"   'メーカー
                strReturn = udtItem.strMAKER_NM
                strReturn = StrConv(strReturn, VbStrConv.Wide)
            Case "TEIKA"        '定価
                strReturn = "\" & Format(udtItem.decTEIKA, strFormat)
            Case "BAIKA-ZEIKOMI"  '売価税込み
                strReturn = "\" & Format(udtItem.decUKINS, strFormat)
            Case "BAIKA-ZEIKOMI-DIRECT"  '売価税込み
                strReturn = udtItem.decUKINS.ToString
            Case "BAIKA-ZEINUKI"  '売価税抜き
                strReturn = "\" & Format(udtItem.decUKIN, strFormat)
            Case "BAIKA-ZEINUKI-DIRECT"  '売価税抜き
                strReturn = udtItem.decUKIN.ToString
            Case "GENKA-ZEIKOMI"  '原価税込み
                strReturn = "\" & Format(udtItem.decDKINS, strFormat)
            Case "GENKA-ZEIKOMI-DIRECT"  '原価税込み
                strReturn = udtItem.decDKINS.ToString
            Case "GENKA-ZEINUKI"  '原価税抜き
                strReturn = "\" & Format(udtItem.decDKIN, strFormat)
            Case "GENKA-ZEINUKI-DIRECT"  '原価税抜き
                strReturn = udtItem.decDKIN.ToString
            Case "発行枚数"   '書込み枚数
                strReturn = udtItem.intMAISUU.ToString
            Case "JAN2-CODE"    'JANコード
                strReturn = Format(udtItem.lngJAN2, "0000000000000")
            Case "JAN1-6-7"    'JAN1-6-7
                ' The code is padded to 13 digits first: 4901234567894 gives "3456789" here and
                ' "0123456789" in the next case.
                strReturn = udtItem.lngJAN.ToString("0000000000000").Substring(5, 7)
            Case "JAN1-3-10"    'JAN1-3-10
                strReturn = udtItem.lngJAN.ToString("0000000000000").Substring(2, 10)
            Case "YYMM"      '年月
                ' The date is an eight-digit number. 12345678 gives "3456", characters 3 to 6.
                strReturn = udtItem.intYYYYMMDD.ToString("00000000").Substring(2, 4)
            Case "COLOR-NAME"      'カラー名
                strReturn = udtItem.strCOLOR_NM
            Case "SIZE-NAME"      'サイズ名
                strReturn = udtItem.strSIZE_NM
            Case "TENPO-CODE"      '店舗コード
                strReturn = udtItem.intTENPO.ToString("00000")
            Case "TENPO-CODE-ZERONASI"      '店舗コード　ゼロナシ
                strReturn = udtItem.intTENPO.ToString
            Case "SIIRE-CODE-ZERONASI"      '仕入先コード　ゼロナシ
                strReturn = udtItem.intSIIRE.ToString
            Case "HINBAN-CODE"      '品番コード
                strReturn = udtItem.strHINBAN
            Case "変換年月"
                strReturn = GetConvYYMM(udtItem.intYYYYMMDD)
            Case "COLONO"
                strReturn = udtItem.intCOLONO.ToString
            Case "BAIKA-ZEIKOMI-4KETA"    '正価　下４桁
                ' Drops the last two digits and keeps the last four of the rest: 123456789 gives
                ' 1234567 and then "4567", and 5000 gives 50 and then "0050".
                dec掛率 = Int(udtItem.decUKINS / 100)
                strReturn = dec掛率.ToString()
                If strReturn.Length > 3 Then
                    strReturn = strReturn.Substring(strReturn.Length - 4, 4)
                Else
                    strReturn = strReturn.PadLeft(4, "0"c)
                End If
            Case "BAIKA-ZEINUKI-4KETA"    '正価　下４桁
                dec掛率 = Int(udtItem.decUKIN / 100)
                strReturn = dec掛率.ToString()
                If strReturn.Length > 3 Then
                    strReturn = strReturn.Substring(strReturn.Length - 4, 4)
                Else
                    strReturn = strReturn.PadLeft(4, "0"c)
                End If
            Case "TEIKA-4KETA"    '正価　下４桁
                dec掛率 = Int(udtItem.decTEIKA / 100)
                strReturn = dec掛率.ToString()
                If strReturn.Length > 3 Then
                    strReturn = strReturn.Substring(strReturn.Length - 4, 4)
                Else
                    strReturn = strReturn.PadLeft(4, "0"c)
                End If

            Case "CM1"
                strReturn = StrConv(udtItem.strCM1, VbStrConv.Wide)
            Case "CM2"
                strReturn = StrConv(udtItem.strCM2, VbStrConv.Wide)
            Case "取引形態"
                strReturn = Get取引形態(udtItem.intTOKUBAI, udtItem.intITAK)
            Case "変換仕入月"
                ' Only a 10-character text is read; any other length prints one space.
                If Len(udtItem.strKISETU_NM) = 10 Then strReturn = Get仕入月(udtItem.strKISETU_NM) Else strReturn = " "
            Case "変換原価"
                strReturn = Get変換原価(udtItem.decDKIN)
            Case "R-BUNRI"
                strReturn = udtItem.intBUNRI.ToString.PadLeft(udtItemForm.intKeta, " "c)
            Case "R-BAIKA-ZEIKOMI"
                strReturn = "\" & Format(udtItem.decUKINS, strFormat)
                strReturn = strReturn.PadLeft(udtItemForm.intKeta, " "c)
            Case "R-BAIKA-ZEINUKI"
                strReturn = "\" & Format(udtItem.decUKIN, strFormat)
                strReturn = strReturn.PadLeft(udtItemForm.intKeta, " "c)
            Case "R-GENKA-ZEIKOMI"
                strReturn = "\" & Format(udtItem.decDKINS, strFormat)
                strReturn = strReturn.PadLeft(udtItemForm.intKeta, " "c)
            Case "R-GENKA-ZEINUKI"
                strReturn = "\" & Format(udtItem.decDKIN, strFormat)
                strReturn = strReturn.PadLeft(udtItemForm.intKeta, " "c)
            Case "R-TEIKA"
                strReturn = "\" & Format(udtItem.decTEIKA, strFormat)
                strReturn = strReturn.PadLeft(udtItemForm.intKeta, " "c)
            Case "R-BUMON"
                strReturn = udtItem.intBUMON.ToString.PadLeft(udtItemForm.intKeta, " "c)
            Case "R-SIIRE"
                strReturn = udtItem.intSIIRE.ToString.PadLeft(udtItemForm.intKeta, " "c)
            Case "R-MAKER"
                strReturn = udtItem.intMAKER.ToString.PadLeft(udtItemForm.intKeta, " "c)

            Case "ITAK"
                strReturn = udtItem.intITAK.ToString
            Case "ITAK-JE"
                If udtItem.intITAK = 0 Then
                    strReturn = "J"
                ElseIf udtItem.intITAK = 1 Then
                    strReturn = "E"
                Else
                    strReturn = " "
                End If
            Case "JAN2-UKIN"
                strReturn = Format(udtItem.lngJAN2_UKIN, "0000000000000")
            Case "MMYYDD"
                strReturn = udtItem.intYYYYMMDD.ToString("00000000")
                ' From the eight digits 12345678 this gives "563478"; the next two cases give
                ' "567834" and the same order taken from intNDATE.
                strReturn = strReturn.Substring(4, 2) & strReturn.Substring(2, 2) & strReturn.Substring(6, 2)
            Case "MMDDYY"
                strReturn = udtItem.intYYYYMMDD.ToString("00000000")
                strReturn = strReturn.Substring(4, 2) & strReturn.Substring(6, 2) & strReturn.Substring(2, 2)
            Case "NDATE-MMYYDD"
                strReturn = udtItem.intNDATE.ToString("00000000")
                strReturn = strReturn.Substring(4, 2) & strReturn.Substring(2, 2) & strReturn.Substring(6, 2)

            ' These three cases replace each digit of the cost with a character from a fixed
            ' table, then pad to intKeta with spaces.
            Case "R-GENKA-ZEINUKI-ﾖﾂﾏ"
                strReturn = Get変換原価_ﾖﾂﾏ(udtItem.decDKIN).PadLeft(udtItemForm.intKeta, " "c)
            Case "R-GENKA-ZEINUKI-ｽｺﾄ"
                strReturn = Get変換原価_ｽｺﾄ(udtItem.decDKIN).PadLeft(udtItemForm.intKeta, " "c)
            Case "R-GENKA-KAISEI"
                strReturn = Get変換原価_KAISEI(udtItem.decDKIN).PadLeft(udtItemForm.intKeta, " "c)

            Case "KISETU-CODE"
                strReturn = udtItem.intKISETU.ToString.PadLeft(udtItemForm.intKeta, "0"c)
            Case "R-KISETU"
                strReturn = udtItem.intKISETU.ToString.PadLeft(udtItemForm.intKeta, " "c)
            Case "R-TENPO"
                strReturn = udtItem.intTENPO.ToString.PadLeft(udtItemForm.intKeta, " "c)
            Case "R-TENPO-CODE"
                strReturn = udtItem.intTENPO.ToString.PadLeft(udtItemForm.intKeta, "0"c)
            Case "R-BUMON-CODE"
                strReturn = udtItem.intBUMON.ToString.PadLeft(udtItemForm.intKeta, "0"c)
            Case "R-SIIRE-CODE"
                strReturn = udtItem.intSIIRE.ToString.PadLeft(udtItemForm.intKeta, "0"c)
            Case "R-MAKER-CODE"
                strReturn = udtItem.intMAKER.ToString.PadLeft(udtItemForm.intKeta, "0"c)
            Case "R-SIZE"
                strReturn = udtItem.intSIZENO.ToString.PadLeft(udtItemForm.intKeta, " "c)
            Case "R-SIZE-CODE"
                strReturn = udtItem.intSIZENO.ToString.PadLeft(udtItemForm.intKeta, "0"c)
            Case "R-COLOR-CODE"
                strReturn = udtItem.intCOLONO.ToString.PadLeft(udtItemForm.intKeta, "0"c)
            Case "MMDD"
                strReturn = udtItem.intYYYYMMDD.ToString("00000000")
                ' 12345678 gives "5678"; the DDMMYY case below gives "785634".
                strReturn = strReturn.Substring(4, 4)
            Case "DDMMYY"
                strReturn = udtItem.intYYYYMMDD.ToString("00000000")
                strReturn = strReturn.Substring(6, 2) & strReturn.Substring(4, 2) & strReturn.Substring(2, 2)
            Case "TANTO-CODE-ZERONASI"
                strReturn = udtItem.lngTANTO.ToString
            Case "R-TANTO-CODE-ZERONASI"
                strReturn = udtItem.lngTANTO.ToString.PadLeft(udtItemForm.intKeta, " "c)
            Case "R-TANTO-CODE"
                strReturn = udtItem.lngTANTO.ToString.PadLeft(udtItemForm.intKeta, "0"c)
            Case "KAKERITU-BAIKA"    '掛率　売価＿定価
                ' The rate is a whole percent after rounding, so intKeta only pads; a fraction
                ' cannot appear.
                dec掛率 = Get掛率by売価(udtItem)
                strReturn = dec掛率.ToString.PadLeft(udtItemForm.intKeta, " "c)
            Case "KAKERITU-TEIKA"    '掛率　売価＿定価
                dec掛率 = Get掛率by定価(udtItem)
                strReturn = dec掛率.ToString.PadLeft(udtItemForm.intKeta, " "c)
            Case "YY"
                strReturn = udtItem.intYYYYMMDD.ToString("00000000").Substring(2, 2)
            Case "MM"
                strReturn = udtItem.intYYYYMMDD.ToString("00000000").Substring(4, 2)
            Case "DD"
                strReturn = udtItem.intYYYYMMDD.ToString("00000000").Substring(6, 2)

            Case "R-DENP"
                strReturn = udtItem.intDENP.ToString.PadLeft(udtItemForm.intKeta, " "c)
            Case "DENP"
                strReturn = udtItem.intDENP.ToString.PadLeft(udtItemForm.intKeta, "0"c)
            Case "R-GYO"
                strReturn = udtItem.intGYO.ToString.PadLeft(udtItemForm.intKeta, " "c)
            Case "GYO"
                strReturn = udtItem.intGYO.ToString.PadLeft(udtItemForm.intKeta, "0"c)
            Case Else
                Return ""
        End Select

        Return strReturn

    End Function
    ''' <summary>
    ''' Builds the item from one grid row. ConvToItem fills the base fields, then this overrides
    ''' TENPO, HINBAN, COLOR_NM and SIZE_NM from other columns. Lines before On Error throw on a
    ''' missing column or a value that won't convert. Lines after it are skipped on error and keep
    ''' their earlier or default values.
    ''' </summary>
    Public Function SetItemData2(Cells As DataGridViewCellCollection) As clsLabelTag.typeSATO.Item
        Dim udtItem As New clsLabelTag.typeSATO.Item
        Me.ConvToItem(Cells, udtItem)

        udtItem.lngJAN2 = Cells("CD2").Value
        udtItem.intYYYYMMDD = Cells("S_DATE").Value

        udtItem.strCOLOR_NM = Cells("COLOR_NM").Value.ToString
        udtItem.strSIZE_NM = Cells("SIZE_NM").Value.ToString
        udtItem.intTENPO = Cells("TENPO").Value
        udtItem.strHINBAN = Cells("HINBAN").Value.ToString
        udtItem.intCOLONO = Cells("COLONO").Value
        ' An empty cell gives "" here, where the ToString calls above would throw.
        If Cells("CM1").Value Is Nothing Then
            udtItem.strCM1 = ""
        Else
            udtItem.strCM1 = Cells("CM1").Value.ToString
        End If
        If Cells("CM2").Value Is Nothing Then
            udtItem.strCM2 = ""
        Else
            udtItem.strCM2 = Cells("CM2").Value.ToString
        End If
        ' Applies only to the rest of this method; ConvToItem has its own.
        On Error Resume Next
        udtItem.intBUNRI = Cells("BUNRI").Value
        udtItem.intITAK = Cells("ITAK").Value
        udtItem.intTOKUBAI = Cells("TOKUBAI").Value
        udtItem.strKISETU_NM = Cells("KISETU_NM").Value.ToString
        udtItem.intKISETU = Cells("KISETU").Value
        udtItem.intNDATE = Cells("NDATE").Value
        udtItem.lngJAN2_UKIN = Cells("JAN2_UKIN").Value

        '新20211022
        udtItem.intSIZENO = Cells("SIZENO").Value
        udtItem.intDENP = Cells("DENP").Value
        udtItem.intGYO = Cells("GYO").Value
        Return udtItem
    End Function
    ''' <summary>
    ''' ByRef so the caller's structure receives the values. The first fourteen assignments throw on
    ''' a missing or unconvertible cell. After On Error Resume Next, failures only leave fields
    ''' unset.
    ''' </summary>
    Private Sub ConvToItem(Cells As DataGridViewCellCollection, ByRef udtItem As clsLabelTag.typeSATO.Item)

        udtItem.lngJAN = Cells("CD").Value        'JANコード
        udtItem.intBUMON = Cells("BUMON").Value   '部門コード
        udtItem.intSIIRE = Cells("SIIRE").Value   '仕入
        udtItem.intMAKER = Cells("MAKER").Value   'メーカーコード
        udtItem.strNM = Cells("NM").Value.ToString    '品名
        udtItem.strBUMON_NM = Cells("BUMON_NM").Value.ToString   '部門
        udtItem.strSIIRE_NM = Cells("SIIRE_NM").Value.ToString   '仕入
        udtItem.strMAKER_NM = Cells("MAKER_NM").Value.ToString   'メーカー
        udtItem.decTEIKA = Cells("TEIKA").Value       '定価
        udtItem.decUKINS = Cells("UKINS").Value        '売価税込み
        udtItem.decUKIN = Cells("UKIN").Value          '売価税抜き
        udtItem.decDKINS = Cells("DKINS").Value        '原価税込み
        udtItem.decDKIN = Cells("DKIN").Value          '原価税抜き
        udtItem.intMAISUU = Cells("MAISUU").Value    '書込み枚数
        On Error Resume Next
        udtItem.intTENPO = Cells("TENPO").Value '店舗
        udtItem.intITAK = Cells("ITAK").Value
        udtItem.strHINBAN = Cells("HINBAN").Value.ToString
        udtItem.strCOLOR_NM = Cells("COLOR1").Value.ToString
        udtItem.strSIZE_NM = Cells("SSIZA").Value.ToString
        udtItem.lngTANTO = Cells("TANTO").Value

    End Sub

    ''' <summary>
    ''' Returns a letter for the last digit of the year and the two-digit month. For 12345678: 1234
    ''' Mod 1000 is 234, then Mod 10 is 4, which picks "D" from the table; the month is 5678 \ 100 =
    ''' 56, giving "D56".
    ''' </summary>
    Private Function GetConvYYMM(intYYYYMMDD As Integer) As String

        Dim intYY As Integer = (intYYYYMMDD \ 10000) Mod 1000
        Dim intMM As Integer = (intYYYYMMDD Mod 10000) \ 100

        Dim strMonth As String = "JABCDEFGHI"
        If intYY >= 10 Then
            intYY = intYY Mod 10
        End If
        Return strMonth.Substring(intYY, 1) & intMM.ToString("00")

    End Function
    ''' <summary>
    ''' intITAK is tested second, so it wins: both nonzero gives "99", only TOKUBAI gives "77", and
    ''' neither gives "".
    ''' </summary>
    Private Function Get取引形態(intTOKUBAI As Integer, intITAK As Integer) As String
        Dim strReturn As String = ""

        If intTOKUBAI <> 0 Then
            strReturn = "77"
        End If
        If intITAK <> 0 Then
            strReturn = "99"
        End If

        Return strReturn
    End Function
    ''' <summary>
    ''' Reads the two characters at index 5. Values 1 to 12 pick A to L, so "03" gives "C". Anything
    ''' else, including text that Val reads as 0, gives one space.
    ''' </summary>
    Private Function Get仕入月(strDDATE As String) As String

        Dim intMONTH As Integer = Val(strDDATE.Substring(5, 2))
        Dim strMonth As String = "ABCDEFGHIJKL"
        Dim strReturn As String = " "

        If intMONTH > 0 And intMONTH < 13 Then
            strReturn = strMonth.Substring(intMONTH - 1, 1)
        End If
        Return strReturn
    End Function


    Private Function Get変換原価(decDKIN As Decimal) As String
        ' Adds 33000 and pads to eight characters: 1200 becomes "00034200". A fractional cost such
        ' as 1200.5 gives "34200.5", and zeros are added in front only up to eight characters.
        Dim strReturn As String = Decimal.Add(decDKIN, 33000).ToString.PadLeft(8, "0"c)


        Return strReturn
    End Function
    Private Function Get変換原価_ﾖﾂﾏ(decDKIN As Decimal) As String

        Dim strChar As String = "ﾖﾂﾏﾔﾄﾓｵｱｲｾ"
        Dim strReturn As String
        Dim strDK As String = decDKIN.ToString()
        strReturn = ""
        ' Val of each character picks the table position: digit 3 takes the fourth character. A
        ' decimal point or minus sign gives Val 0, so it maps to the first character.
        For Each chr As Char In strDK
            strReturn &= strChar.Substring(Val(chr), 1)
        Next
        Return strReturn
    End Function
    ''' <summary>
    ''' Same digit-to-character mapping as the previous method, with another table.
    ''' </summary>
    Private Function Get変換原価_ｽｺﾄ(decDKIN As Decimal) As String
        Dim strChar As String = "ｽｺﾄｷｶﾗｳｹﾓﾅ"
        Dim strReturn As String
        Dim strDK As String = decDKIN.ToString()
        strReturn = ""
        For Each chr As Char In strDK
            strReturn &= strChar.Substring(Val(chr), 1)
        Next
        Return strReturn
    End Function
    ''' <summary>
    ''' Same mapping again; the table includes a period, but a decimal point in the cost still maps
    ''' to index 0.
    ''' </summary>
    Private Function Get変換原価_KAISEI(decDKIN As Decimal) As String

        Dim strChar As String = "MSLEPIA.CO"
        Dim strReturn As String
        Dim strDK As String = decDKIN.ToString()
        strReturn = ""
        For Each chr As Char In strDK
            strReturn &= strChar.Substring(Val(chr), 1)
        Next
        Return strReturn
    End Function

    ''' <summary>
    ''' Cost as a percent of the selling price. gintTEIKA_TAX 0 uses the tax-included pair,
    ''' otherwise the tax-excluded pair. A zero price gives 0. gintRITU_ROUND chooses truncate (0),
    ''' round half away from zero (1) or ceiling (other). For example, 333/1000 gives 33.3, which
    ''' becomes 33, 33 or 34.
    ''' </summary>
    Private Function Get掛率by売価(udtItem As clsLabelTag.typeSATO.Item) As Decimal

        Dim dec掛率 As Decimal = 0

        If gintTEIKA_TAX = 0 Then
            If udtItem.decUKINS <> 0 Then
                dec掛率 = udtItem.decDKINS * 100 / udtItem.decUKINS
            End If
        Else
            If udtItem.decUKIN <> 0 Then
                dec掛率 = udtItem.decDKIN * 100 / udtItem.decUKIN
            End If
        End If
        If gintRITU_ROUND = 0 Then
            dec掛率 = Math.Truncate(dec掛率)
        ElseIf gintRITU_ROUND = 1 Then
            dec掛率 = Math.Round(dec掛率, MidpointRounding.AwayFromZero)
        Else
            dec掛率 = Math.Ceiling(dec掛率)
        End If
        Return dec掛率
    End Function
    ''' <summary>
    ''' Same as Get掛率by売価 but divides by the list price in both branches. Only the cost switches
    ''' between the tax-included and tax-excluded values, and a zero list price gives 0.
    ''' </summary>
    Private Function Get掛率by定価(udtItem As clsLabelTag.typeSATO.Item) As Decimal
        Dim dec掛率 As Decimal = 0
        If gintTEIKA_TAX = 0 Then
            If udtItem.decTEIKA <> 0 Then
                dec掛率 = udtItem.decDKINS * 100 / udtItem.decTEIKA
            End If
        Else
            If udtItem.decTEIKA <> 0 Then
                dec掛率 = udtItem.decDKIN * 100 / udtItem.decTEIKA
            End If
        End If

        If gintRITU_ROUND = 0 Then
            dec掛率 = Math.Truncate(dec掛率)
        ElseIf gintRITU_ROUND = 1 Then
            dec掛率 = Math.Round(dec掛率, MidpointRounding.AwayFromZero)
        Else
            dec掛率 = Math.Ceiling(dec掛率)
        End If
        Return dec掛率
    End Function

#End Region


End Class
