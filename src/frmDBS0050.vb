' Shows one record fetched by `GfnSelectJV_BN_BANUSI` for the key in `Code`: name labels, a silks
' picture, and prize and placing grids for two `HonRuikei` blocks. The caller sets `Code` and then
' calls `GfnShowFormMain`, which clears the screen with `MsbInitForm` and refills it with
' `MfnSelectJV_BN_BANUSI`. The Load handler then uses the loaded name to register a button on the
' parent main form. `GfnReloadMain` redraws through the base `GfnShowForm` and clears
' `ReloadFlag`. While `ReloadFlag` is set, `MsbInitForm` leaves the four grids' table setup as it
' is.
Imports System.Drawing
Imports System.Drawing.Imaging
Imports UmaViewNext.clsMasterCom
Imports UmaViewNext.mdlUmaCmn
Imports UmaJVData.JVLink_Stluct
Imports AMSControl

Public Class frmDBS0050
    Inherits frmUmaBase
    '******************************************************************************
    '機能：		馬主情報表示処理
    '関数: 		GfnShowFormMain()
    '			GfnReloadMain()
    '			MsbInitForm()
    '			MfnSelectJV_BN_BANUSI()
    '******************************************************************************
#Region "定数宣言"
#End Region

#Region "変数宣言"
    ''' <summary>
    ''' Set through `Code` and passed unchanged as the lookup key to `GfnSelectJV_BN_BANUSI`.
    ''' </summary>
    Private MstrCode As String              '馬主コード
    ''' <summary>
    ''' Reset to "" on each init and filled from the trimmed `BanusiName`; the Load handler uses it
    ''' as the button caption.
    ''' </summary>
    Private MstrName As String              '名称

    '成績グリッド設定データテーブル
    Private MdtHonChakukai As New DataTable()           '本年着回数
    ''' <summary>
    ''' Each table is paired with one grid; it is built by `GsbInitAMSGrid_*` on a non-reload init
    ''' and filled by `GsbSetAMSGrid_*`.
    ''' </summary>
    Private MdtHonShoritsu As New DataTable()           '本年勝率
    Private MdtRuiChakukai As New DataTable()           '累計着回数
    Private MdtRuiShoritsu As New DataTable()           '累計勝率

#End Region

#Region "プロパティ"

    ''' <summary>
    ''' 馬主コード
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Code() As String
        Get
            Code = MstrCode
        End Get
        Set(ByVal value As String)
            MstrCode = value
        End Set
    End Property

#End Region

#Region "イベント"

    ''' <summary>
    ''' フォームロード処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub frmDBS0050_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try

            ' The parent must be a `frmUmaMain` for the cast to succeed; any failure here is
            ' passed to `GsbError` rather than rethrown.
            DirectCast(Me.ParentForm, frmUmaMain).GbsAddFormBtn(Me.Name, "馬主", MstrName.Trim())
        Catch ex As Exception
            GsbError(ex.ToString())
        End Try
    End Sub

#End Region

#Region "初期処理・表示処理・TABページ定義"

    ''' <summary>
    ''' メイン処理
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overrides Function GfnShowFormMain() As Boolean

        Try
            ' The result becomes True only when the record is found and every field has been
            ' shown.
            GfnShowFormMain = False

            '素情報初期化
            MsbInitForm()

            '馬主マスタ情報取得
            GfnShowFormMain = MfnSelectJV_BN_BANUSI()

            '正常終了
        Catch ex As Exception
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' 再描画処理
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overrides Function GfnReloadMain() As Boolean

        Try

            ' Layout and cursor are restored in `Finally`, so they are reset even when the redraw
            ' throws.
            Me.SuspendLayout()
            Me.Cursor = Cursors.WaitCursor

            'フォーム表示
            GfnShowForm()

            ' The flag is cleared after the redraw, so the next `MsbInitForm` rebuilds the grid
            ' tables.
            If ReloadFlag = True Then
                '再読み込みOFF
                ReloadFlag = False
            End If

            '正常終了

        Catch ex As Exception
            Throw ex
        Finally
            Me.Cursor = Cursors.Default
            Me.ResumeLayout()
        End Try

        '正常終了
        Return True

    End Function

    ''' <summary>
    ''' フォーム初期化
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub MsbInitForm()

        Try

            MstrName = ""                           '馬主名

            '画面表示項目初期化
            lblMakeDate.Text = ""
            lblName.Text = ""
            lblName_Co.Text = ""
            lblNameEng.Text = ""
            lblFukusyoku.Text = ""
            lblHonSyokinTotal.Text = ""
            lblHonFukaSyokin.Text = ""

            '本年データグリッド初期化
            If ReloadFlag = False Then                                                  '再表示でない場合
                clsMasterCom.GsbInitAMSGrid_Chakukai(dgvHonChakukai, MdtHonChakukai)    '着回数
                clsMasterCom.GsbInitAMSGrid_Shoritsu(dgvHonSyoritsu, MdtHonShoritsu)    '勝率
            End If

            '累計データグリッド初期化
            lblRuiSyokinTotal.Text = ""
            lblRuiFukaSyokin.Text = ""
            If ReloadFlag = False Then                                                  '再表示でない場合
                clsMasterCom.GsbInitAMSGrid_Chakukai(dgvRuiChakukai, MdtRuiChakukai)    '着回数
                clsMasterCom.GsbInitAMSGrid_Shoritsu(dgvRuiSyoritsu, MdtRuiShoritsu)    '勝率
            End If

            '正常終了

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' 馬主マスタ情報取得
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function MfnSelectJV_BN_BANUSI() As Boolean

        Try
            MfnSelectJV_BN_BANUSI = False

            ' A single title and a single placing buffer are shared by the `HonRuikei(0)` grids
            ' and the `HonRuikei(1)` grids.
            Dim strTitles(0) As String
            Dim tCHAKUKAI_INFO(0) As clsMasterCom.CHAKUKAI_INFO
            strTitles(0) = "着回数"
            Dim tJV_BN_BANUSI As JVLink_Stluct.JV_BN_BANUSI = Nothing
            Dim tFUKU_IMG As JVLink_Stluct.FUKU_IMG = Nothing
            ' When this call returns False, the labels stay blank from `MsbInitForm` and the
            ' function returns False.
            If clsMasterCom.GfnSelectJV_BN_BANUSI(MstrCode, tJV_BN_BANUSI, Me) = True Then

                'データ表示
                lblMakeDate.Text = GfnSetFormatMakeDate(tJV_BN_BANUSI.head.MakeDate)
                MstrName = tJV_BN_BANUSI.BanusiName.Trim().ToString()
                lblName.Text = MstrName
                lblName_Co.Text = tJV_BN_BANUSI.BanusiName_Co.Trim().ToString()
                lblNameEng.Text = tJV_BN_BANUSI.BanusiNameEng.Trim().ToString()
                lblFukusyoku.Text = tJV_BN_BANUSI.Fukusyoku.Trim().ToString()

                '勝負服画像データ取得処理
                If clsMasterCom.GfnSelectFUKU_IMG(tJV_BN_BANUSI.Fukusyoku, tFUKU_IMG, Me) = True Then
                    ' An empty image is skipped, and the border is added only when the conversion
                    ' into `PicShobuFuku` succeeds.
                    If tFUKU_IMG.ImageData.Length <> 0 Then
                        If GfnCovImagData(tFUKU_IMG.ImageData, PicShobuFuku.Image) = True Then
                            DirectCast(PicShobuFuku, PictureBox).BorderStyle = BorderStyle.FixedSingle
                        End If
                    End If
                ElseIf RetryFlag = True Then
                    Exit Function
                End If
                'タイトル名編集
                lblTitleHon.Text = "本年成績[" + tJV_BN_BANUSI.HonRuikei(0).SetYear.ToString + "年]"
                lblHonSyokinTotal.Text = GfnSetFormatGaku(tJV_BN_BANUSI.HonRuikei(0).HonSyokinTotal.ToString())
                lblHonFukaSyokin.Text = GfnSetFormatGaku(tJV_BN_BANUSI.HonRuikei(0).FukaSyokin.ToString())
                ' The buffer is filled from block 0 here and overwritten from block 1 at the later
                ' `GsbSetCHAKUKAI_INFO` call, so both `Hon` grids must be set in between.
                clsMasterCom.GsbSetCHAKUKAI_INFO(tJV_BN_BANUSI.HonRuikei(0), tCHAKUKAI_INFO)
                clsMasterCom.GsbSetAMSGrid_Chakukai(tCHAKUKAI_INFO, dgvHonChakukai, strTitles, MdtHonChakukai)     '着回数
                clsMasterCom.GsbSetAMSGrid_Shoritsu(tCHAKUKAI_INFO, dgvHonSyoritsu, MdtHonShoritsu)     '勝率
                lblRuiSyokinTotal.Text = GfnSetFormatGaku(tJV_BN_BANUSI.HonRuikei(1).HonSyokinTotal.ToString())
                lblRuiFukaSyokin.Text = GfnSetFormatGaku(tJV_BN_BANUSI.HonRuikei(1).FukaSyokin.ToString())
                ' This reuses the same buffer for the cumulative block; the `Hon` grids have
                ' already taken their values.
                clsMasterCom.GsbSetCHAKUKAI_INFO(tJV_BN_BANUSI.HonRuikei(1), tCHAKUKAI_INFO)
                clsMasterCom.GsbSetAMSGrid_Chakukai(tCHAKUKAI_INFO, dgvRuiChakukai, strTitles, MdtRuiChakukai)     '着回数
                clsMasterCom.GsbSetAMSGrid_Shoritsu(tCHAKUKAI_INFO, dgvRuiSyoritsu, MdtRuiShoritsu)     '勝率

                '正常終了
                MfnSelectJV_BN_BANUSI = True
            Else
                '異常終了・データなし
            End If

        Catch ex As Exception
            Throw ex
        End Try

    End Function

#End Region

End Class
