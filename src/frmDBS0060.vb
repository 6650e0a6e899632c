' Shows one record looked up by Code: GfnShowFormMain clears the form with MsbInitForm, then
' MfnSelectJV_BR_BREEDER fetches the record and fills the name and address labels and two result
' blocks. HonRuikei(0) feeds the current-year block and HonRuikei(1) feeds the cumulative block.
' Code must be set before the form is shown. Load reads MstrName, which only the lookup fills.
' ReloadFlag is shared with MsbInitForm: while it is set, grid setup is skipped, and GfnReloadMain
' clears it after redisplaying.
Imports UmaViewNext.mdlUmaCmn
Imports UmaViewNext.mdlMain
Imports UmaViewNext.clsMasterCom
Imports UmaJVData.JVLink_Stluct
Public Class frmDBS0060
    ''' <summary>
    ''' Key passed to GfnSelectJV_BR_BREEDER; callers set it through Code before showing the form.
    ''' </summary>
    Private MstrCode As String
    Public Property Code As String
        Get
            Return MstrCode
        End Get
        Set(value As String)
            MstrCode = value
        End Set
    End Property
    ''' <summary>
    ''' Trimmed name from the fetched record. It is blanked by MsbInitForm and used in Load as the
    ''' caption of the parent's button.
    ''' </summary>
    Private MstrName As String

    ''' <summary>
    ''' Each grid gets its own DataTable, which is handed to both the grid init helper and the grid
    ''' fill helper.
    ''' </summary>
    Private MdtHonChakukai As New DataTable
    Private MdtHonShoritsu As New DataTable

    Private MdtRuiChakukai As New DataTable
    Private MdtRuiShoritsu As New DataTable

    ''' <summary>
    ''' 関連付けられたタスクとともに呼び出し履歴に追加する
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub frmDBS0060_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' If the parent is not a frmUmaMain, the cast throws; the error goes to GsbError and
            ' does not propagate.
            CType(Me.ParentForm, frmUmaMain).GbsAddFormBtn(Me.Name, "生産者", MstrName.Trim)
        Catch ex As Exception
            GsbError(ex.ToString)
        End Try

    End Sub
    ''' <summary>
    ''' 画面表示 処理
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overrides Function GfnShowFormMain() As Boolean
        Try
            ' Suspending layout batches all the label and grid updates; the Finally resumes layout
            ' even when the lookup throws.
            Me.SuspendLayout()
            ' The result stays False on a failed lookup, so the caller sees the failure while the
            ' form is left cleared.
            GfnShowFormMain = False
            '○画面クリア。
            Call MsbInitForm()

            '○生産者取得
            If Not MfnSelectJV_BR_BREEDER() Then
                Exit Function
            End If

            GfnShowFormMain = True

        Catch ex As Exception
            Throw ex
        Finally
            Me.ResumeLayout()
        End Try
    End Function
    ''' <summary>
    ''' 画面クリア。
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub MsbInitForm()
        Try

            MstrName = ""
            ''###基本情報エリア###
            lblMakeDate.Text = ""   'データ作成日時
            lblName.Text = ""   '和名
            lblName_Co.Text = "" '法人格付き名称
            lblNameEng.Text = "" '欧字名称
            lblAddress.Text = "" '住所自治省名
            ''########レース情報#########
            ''###本年情報### 
            lblHonSyokinTotal.Text = "" '本賞金 凡例 999,999,999,900
            lblHonFukaSyokin.Text = "" '付加賞金 凡例 999,999,999,900
            ' During a reload the grids keep their setup and only the labels are blanked; the fill
            ' helpers later overwrite the grid contents.
            If Not ReloadFlag Then
                Call GsbInitAMSGrid_Chakukai(dgvHonChakukai, MdtHonChakukai) '着回数部
                Call GsbInitAMSGrid_Shoritsu(dgvHonSyoritsu, MdtHonShoritsu) '勝率等率部
            End If
            ''###累計情報###
            lblRuiSyokinTotal.Text = "" '本賞金 凡例 999,999,999,900
            lblRuiFukaSyokin.Text = "" '付加賞金 凡例 999,999,999,900
            If Not ReloadFlag Then
                Call GsbInitAMSGrid_Chakukai(dgvRuiChakukai, MdtRuiChakukai) '着回数部
                Call GsbInitAMSGrid_Shoritsu(dgvRuiSyoritsu, MdtRuiShoritsu) '勝率等率部
            End If
            ''############################

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' 生産者を取得(master2)
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function MfnSelectJV_BR_BREEDER() As Boolean
        ' These one-element arrays hold a single title row and a single info slot, and the same
        ' slot is reused for both blocks.
        Dim astrChakuKaisu(0) As String
        Dim udtHonRuiInfo(0) As CHAKUKAI_INFO
        Try
            MfnSelectJV_BR_BREEDER = False

            Dim Rec As JV_BR_BREEDER


            '着回数取得用 タイトル 
            astrChakuKaisu(0) = "着回数"

            ' Rec is filled by the call; on failure the function returns False and the cleared
            ' labels stay as they are.
            If Not GfnSelectJV_BR_BREEDER(MstrCode, Rec, Me) Then
                Exit Function
            End If
            ''データ作成日時
            lblMakeDate.Text = GfnSetFormatMakeDate(Rec.head.MakeDate)
            MstrName = Rec.BreederName.Trim.ToString
            ''和名
            lblName.Text = MstrName
            ''法人格付き名称
            lblName_Co.Text = Rec.BreederName_Co.Trim.ToString
            ''欧字名称
            lblNameEng.Text = Rec.BreederNameEng.Trim.ToString
            '住所自治省名
            lblAddress.Text = Rec.Address.Trim.ToString
            ''########レース情報#########
            ''###本年情報###
            lblTitleHon.Text = "本年成績[" & Rec.HonRuikei(0).SetYear.ToString & "年]"
            '本賞金 凡例 999,999,999,900
            lblHonSyokinTotal.Text = GfnSetFormatGaku(Rec.HonRuikei(0).HonSyokinTotal.ToString)
            '付加賞金 凡例 999,999,999,900
            lblHonFukaSyokin.Text = GfnSetFormatGaku(Rec.HonRuikei(0).FukaSyokin.ToString)
            ' Converts element 0 into udtHonRuiInfo(0), which both current-year grid helpers then
            ' read.
            GsbSetCHAKUKAI_INFO(Rec.HonRuikei(0), udtHonRuiInfo)
            GsbSetAMSGrid_Chakukai(udtHonRuiInfo, dgvHonChakukai, astrChakuKaisu, MdtHonChakukai)

            GsbSetAMSGrid_Shoritsu(udtHonRuiInfo, dgvHonSyoritsu, MdtHonShoritsu)

            ''###累計###
            '本賞金 凡例 999,999,999,900
            lblRuiSyokinTotal.Text = GfnSetFormatGaku(Rec.HonRuikei(1).HonSyokinTotal.ToString)
            '付加賞金 凡例 999,999,999,900
            lblRuiFukaSyokin.Text = GfnSetFormatGaku(Rec.HonRuikei(1).FukaSyokin.ToString)
            ' This overwrites the shared slot with element 1, so the current-year grids must
            ' already be filled before this line runs.
            GsbSetCHAKUKAI_INFO(Rec.HonRuikei(1), udtHonRuiInfo)
            GsbSetAMSGrid_Chakukai(udtHonRuiInfo, dgvRuiChakukai, astrChakuKaisu, MdtRuiChakukai)
            GsbSetAMSGrid_Shoritsu(udtHonRuiInfo, dgvRuiSyoritsu, MdtRuiShoritsu)

            ''############################

            MfnSelectJV_BR_BREEDER = True

        Catch ex As Exception
            Throw ex
        End Try

    End Function
    ''' <summary>
    ''' 再表示処理
    ''' </summary>
    ''' <remarks></remarks>
    Public Overrides Function GfnReloadMain() As Boolean
        '再表示
        Try
            Me.SuspendLayout()
            Me.Cursor = Cursors.WaitCursor 'カーソルを変更
            ' The redisplay runs while ReloadFlag is still set, so MsbInitForm skips grid setup;
            ' the flag is cleared only afterwards.
            Call GfnShowForm()
            If ReloadFlag Then
                ReloadFlag = False
            End If

        Catch ex As Exception
            Throw ex
        Finally
            Me.Cursor = Cursors.Default 'カーソルを元に戻す
            Me.ResumeLayout()
        End Try
        ' Returns True whatever GfnShowForm reported; failures only surface as exceptions.
        Return True

    End Function
End Class
