Namespace clsCommDB
    ''' <summary>
    ''' Common start and end of a program: the common settings file Ini\共通設定.xml under mstrPATH,
    ''' the database connection, the database's date and the log.
    ''' </summary>
    Public Class mclsCommDB

        Public Class XmlIni
            Public Xml会社 As String
            Public Xml店舗 As String
            Public Xml名称 As String
            Public Xml端末 As String
            Public Xml端末名称 As String
            Public Xml担当者 As String
            Public Xml複数起動 As String
            ''' <summary>The connection string of the database.</summary>
            Public Xmlオラクル As String
            ''' <summary>0, 1: Oracle (NVL); 2, 3: PostgreSQL (COALESCE).</summary>
            Public XmlDB接続設定 As String
            ''' <summary>1: ASP (remote desktop) system.</summary>
            Public XmlSYS_TYPE As String
            Public XmlCSV_READ_PATH As String
            Public XmlCSV_READ_PATHLast As String
            Public XmlCSV_READ_Last As String
            Public XmlCSV_WRITE_PATH As String
            Public XmlCSV_WRITE_PATHLast As String
            Public XmlCSV_WRITE_Last As String
            Public XmlEXCEL_PATH As String
            Public XmlPDF_PATH As String
            Public XmlLOG_PATH As String
            ''' <summary>1: psbログ出力 writes to the log file.</summary>
            Public XmlLOG As String
            Public Xml端末Level As String
            Public Xml担当Level As String
            Public XmlメンテMode As String
            Public Xml実行チェック As String
            Public XmlSuperPassWord As String
            Public XmlPrintNo As String
            Public Xml検索 As String
            Public Xml処理店舗 As String
            Public Xml週開始曜日 As String
            Public Xmlプリンター As String
            Public Xml合計検証 As String
            Public Xml複数実行 As String
            Public Xml履歴実行 As String
            Public XmlMATE As String
            Public Xml発仕分配 As String
            Public Xml伝票変更Pass As String
            Public Xml伝票削除Pass As String
            Public Xml下代表示 As String
        End Class

        Public Const C_INI_FILE As String = "共通設定.xml"
        Private Shared ReadOnly mIniSerializer As New Xml.Serialization.XmlSerializer(GetType(XmlIni))

        Public Xml初期設定 As New XmlIni
        Public gintSYS_TYPE As Integer
        Public mstrPATH As String
        Public mcnnMate As DbConnection
        Public mintSYSDATE As Integer
        Public mintSYSDATE_Time As Integer

        Private ReadOnly Property IniFile As String
            Get
                Return IO.Path.Combine(mstrPATH, "Ini", C_INI_FILE)
            End Get
        End Property

        ''' <summary>Reads the common settings; False when the file is missing or bad.</summary>
        Public Function pfc共通開始(ByVal frm As Form) As Boolean
            Try
                Using rdr As New IO.StreamReader(IniFile)
                    Xml初期設定 = CType(mIniSerializer.Deserialize(rdr), XmlIni)
                End Using
                gintSYS_TYPE = CInt(Val(Xml初期設定.XmlSYS_TYPE))
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function

        ''' <summary>Writes the common settings back.</summary>
        Public Sub psb共通終了()
            Using wtr As New IO.StreamWriter(IniFile, False)
                mIniSerializer.Serialize(wtr, Xml初期設定)
            End Using
        End Sub

        ''' <summary>Opens mcnnMate for the dialect of XmlDB接続設定; False when it can't.</summary>
        Public Function pfcDBOpen() As Boolean
            Select Case Val(Xml初期設定.XmlDB接続設定)
                Case 2, 3
                    Try
                        mcnnMate = New Npgsql.NpgsqlConnection(Xml初期設定.Xmlオラクル)
                        mcnnMate.Open()
                        Return True
                    Catch ex As Exception
                        Return False
                    End Try
            End Select
            ' 0 and 1 are Oracle's, whose client this build does not carry.
            Return False
        End Function

        ''' <summary>Reads the database's date (yyyyMMdd) and time (HHmmss).</summary>
        Public Function pfcGetSysdate() As Boolean
            Dim dtb As DataTable = fncQuery(mcnnMate, "SELECT TO_CHAR(CURRENT_TIMESTAMP, 'YYYYMMDD') AS D, TO_CHAR(CURRENT_TIMESTAMP, 'HH24MISS') AS T")
            If dtb Is Nothing Then Return False
            mintSYSDATE = CInt(dtb.Rows(0)(0))
            mintSYSDATE_Time = CInt(dtb.Rows(0)(1))
            Return True
        End Function

        ''' <summary>Appends a line to the day's log file in XmlLOG_PATH when XmlLOG is 1.</summary>
        Public Sub psbログ出力(ByVal strLog As String)
            If Trim(Xml初期設定.XmlLOG) <> "1" Then Exit Sub
            Try
                IO.File.AppendAllText(IO.Path.Combine(Xml初期設定.XmlLOG_PATH, "LOG_" & Now.ToString("yyyyMMdd") & ".txt"),
                                      Now.ToString("yyyy/MM/dd HH:mm:ss") & "," & strLog & vbCrLf)
            Catch ex As Exception
            End Try
        End Sub

    End Class

    ''' <summary>The libraries' own database calls, with their values as parameters @p0, @p1, ...</summary>
    Friend Module modDB

        Private Function fncCommand(cnn As DbConnection, strSQL As String, values() As Object) As DbCommand
            Dim cmd As DbCommand = cnn.CreateCommand
            cmd.CommandText = strSQL
            For i As Integer = 0 To values.Length - 1
                Dim prm As DbParameter = cmd.CreateParameter
                prm.ParameterName = "p" & i
                prm.Value = values(i)
                cmd.Parameters.Add(prm)
            Next
            Return cmd
        End Function

        ''' <summary>The rows of a query, Nothing on error.</summary>
        Friend Function fncQuery(cnn As DbConnection, strSQL As String, ParamArray values() As Object) As DataTable
            Try
                Using cmd As DbCommand = fncCommand(cnn, strSQL, values), rdr As DbDataReader = cmd.ExecuteReader
                    Dim dtb As New DataTable
                    dtb.Load(rdr)
                    Return dtb
                End Using
            Catch ex As Exception
                Return Nothing
            End Try
        End Function

        ''' <summary>Fills a code and name table (CD, NM) from a query; False on error.</summary>
        Friend Function fncFill(cnn As DbConnection, dtb As DataTable, strSQL As String, ParamArray values() As Object) As Boolean
            dtb.Clear()
            Try
                Using cmd As DbCommand = fncCommand(cnn, strSQL, values), rdr As DbDataReader = cmd.ExecuteReader
                    dtb.Load(rdr, LoadOption.OverwriteChanges)
                End Using
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function

        ''' <summary>The count of rows changed, -1 on error.</summary>
        Friend Function fncExecute(cnn As DbConnection, strSQL As String, ParamArray values() As Object) As Integer
            Try
                Using cmd As DbCommand = fncCommand(cnn, strSQL, values)
                    Return cmd.ExecuteNonQuery
                End Using
            Catch ex As Exception
                Return -1
            End Try
        End Function

    End Module
End Namespace
