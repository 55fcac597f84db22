Partial Public Class TagPrintForm
    Inherits System.Windows.Forms.Form

    '■■■ 20200803 機能追加 ユーザーリストからタグTRの更新履歴を照会 ---------- START
    '''' <summary>
    '''' タグTRの検索元をユーザーリストにする呼び出しの場合はTrue
    '''' </summary>
    '''' <remarks></remarks>
    Public mblnFlagFromTagTR As Boolean = False
    '■■■ 20200803 機能追加 ユーザーリストからタグTRの更新履歴を照会 ----------   END

    Public mblnUseTenpo As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

#Region "フォームイベント"
    Private Sub frmDRAMEMEX_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        With Me
            .txtSiire_From.Text = "0"
            .txtSiire_To.Text = "999999999"
            .lblSiireNM_From.Text = ""
            .lblSiireNM_To.Text = ""
            .txt品番.Text = ""

            .lbl選択件数.Text = "0"
            .lbl抽出件数.Text = "0"
        End With

        ' On failure, End terminates the whole application at once, so the store range below is
        ' only filled after start-up succeeds.
        If Not fncStartMain() Then
            End
        End If

        With Me
            .txtTenpo_From.Text = gintIni店舗.ToString
            .txtTenpo_To.Text = gintIni店舗.ToString
            .lblTenpoNM_From.Text = ""
            .lblTenpoNM_To.Text = ""
        End With

        Dim fviCommDB As FileVersionInfo
        fviCommDB = FileVersionInfo.GetVersionInfo(Application.StartupPath & "\clsCommDB.dll")
        If New Version(fviCommDB.ProductMajorPart, fviCommDB.ProductMinorPart, fviCommDB.ProductBuildPart, fviCommDB.ProductPrivatePart) >= New Version(2, 0, 5, 0) Then
            If gobjCommDB.gintSYS_TYPE = 1 Then
                gblnASP = True

                ' In ASP mode the print button becomes a data creation button and is widened by 10
                ' for the longer caption. The printer group is hidden, and GroupBox2 moves to the
                ' grid's left edge.
                BtnPrint.Width = BtnPrint.Width + 10
                BtnPrint.Text = "データ作成"
                GroupBox1.Visible = False 'ASPは基本、ラベルプリンタ
                GroupBox2.Left = dgvTAG.Left
            End If
        End If

        'ヘッダ、フッタラベルを初期化（続行用）
        subInit_HeadPanel()
        '新規ボタン、続行ボタンを使用不可にする。
        Init_FuncPanel()
        'ボタン等に機能を設定
        subSet_MrsPropaty()

        Dim strPath As String = Application.StartupPath & "\Ini\DRAMEMEX_タグ印刷.xml"

        If My.Computer.FileSystem.FileExists(strPath) Then

            ' A nonzero result only shows a warning, and the settings that were read are still
            ' applied below.
            If fncReadMyIni(strPath) <> 0 Then
                Dim strmsg As String = "設定ファイル(DRAMEMEX.xml)の記述内容が不正です。"
                MessageBox.Show(strmsg, "確認", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

            End If

            ' Val of any positive value turns on mblnUseTenpo. A non-numeric value gives 0 and
            ' leaves it off. The value 9 also opens the store range to 0 through a run of nines as
            ' long as txtTenpo_To's MaxLength, e.g. "9999" for a length of 4.
            If Val(Trim(mudtMyIni.XmlTenpo)) > 0 Then
                mblnUseTenpo = True
            End If

            If Val(Trim(mudtMyIni.XmlTenpo)) = 9 Then
                With Me
                    .txtTenpo_From.Text = "0"
                    .txtTenpo_To.Text = StrDup(.txtTenpo_To.MaxLength, "9")
                    .lblTenpoNM_From.Text = ""
                    .lblTenpoNM_To.Text = ""
                End With
            End If
            If Trim(mudtMyIni.XmlPriceKanma) = "1" Then
                gblnNotKanma = True
            End If
            If Trim(mudtMyIni.XmlSizeALL) = "1" Then
                gblnSizeALL = True
            End If
            '【V5.13】 C様依頼 2015/07/21 START
            If Trim(mudtMyIni.XmlRegistSyohn) = "1" And gblnASP = False Then
                btn02.Visible = True
                lbl02.Visible = True
            End If
            '【V5.13】 C様依頼 2015/07/21 END

            Dim strCutJan As String = Trim(mudtMyIni.XmlCut_Jan)
            Dim strCut1Mai As String = Trim(mudtMyIni.XmlCut_1Mai)

            ' "1" forces the checkbox on and locks it, "10" defaults it off but leaves it
            ' editable, and "11" forces it off and locks it. Any other value keeps the designer
            ' state. chkCut follows the same scheme below.
            If strCutJan = "1" Then
                Me.chkOutCut.Checked = True
                Me.chkOutCut.Enabled = False

            ElseIf strCutJan = "10" Then
                Me.chkOutCut.Checked = False

            ElseIf strCutJan = "11" Then
                Me.chkOutCut.Checked = False
                Me.chkOutCut.Enabled = False
            End If

            If strCut1Mai = "1" Then
                Me.chkCut.Checked = True
                Me.chkCut.Enabled = False

            ElseIf strCut1Mai = "10" Then
                Me.chkCut.Checked = False

            ElseIf strCut1Mai = "11" Then
                Me.chkCut.Checked = False
                Me.chkCut.Enabled = False
            End If

            gintManualPos = fncCheck_CInt(mudtMyIni.XmlManualPos)

        End If

        If mblnUseTenpo Then    '店舗設定がある場合は行をひとつ縮める
            ' Everything below the extra store row moves down 28. The grid loses the same height,
            ' so its bottom edge stays where it was.
            Dim lngTop As Integer = 28
            With dgvTAG
                .Top += lngTop
                .Height -= lngTop
            End With

            Label1.Top += lngTop
            Label2.Top += lngTop
            Label4.Top += lngTop
            Label11.Top += lngTop
            lbl選択件数.Top += lngTop
            lbl抽出件数.Top += lngTop
            btnComplete.Top += lngTop

            GroupBox1.Height += lngTop

        End If

        ' This runs even without a settings file, so both group boxes always end up the same
        ' height.
        GroupBox2.Height = GroupBox1.Height

        gdgvTag = Me.dgvTAG

    End Sub
#End Region

End Class
