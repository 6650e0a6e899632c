' Shows one breeding horse's master record, looked up by a code that the opening form sets through
' Code. GfnShowFormMain clears the labels with MsbInitForm, then MfnSelectJV_HN_HANSYOKU reads the
' breeding record, the name origin and any linked racehorse. It ends by handing a 14-slot,
' three-generation pedigree array to MsbInitKetto3Info, which hosts it in a sub-form inside
' spcKetto. A failed read during setup recovery sets the inherited RetryFlag, so the show returns
' False and can be retried. GfnReloadMain repeats the whole display.
Imports UmaJVData

Public Class frmDBS0070
    Inherits frmUmaBase

#Region "定数／変数定義"
    ''' <summary>検索コード(外部から設定有り)</summary>
    Private MstrCode As String

    ''' <summary>馬名(初期表示用)</summary>
    Private MstrName As String

    ''' <summary>３代血統情報フォーム</summary>
    Private MfrmDBS0013 As frmDBS0013
#End Region

    ''' <summary>
    ''' 初期表示処理（外部設定)　渡す側でコード以外の項目も設定している
    ''' </summary>
    Public Property Code() As String
        Get
            Code = MstrCode
        End Get
        Set(ByVal Value As String)
            ' The stored code is the key for both the breeding-horse lookup and the name-origin
            ' lookup, so it has to be set before the form is shown.
            MstrCode = Value
        End Set
    End Property

#Region "フォーム"
    ''' <summary>
    ''' Handles MyBase.Load
    ''' </summary>
    Private Sub frmDBS0070_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Registers a button for this form on the main form, captioned with the breeding-horse
        ' label and the name currently in MstrName; ResumeLayout in Finally runs even if this
        ' throws.
        Try

            'メインフォームにフォームのボタンを追加する
            DirectCast(ParentForm, frmUmaMain).GbsAddFormBtn(Name, "繁殖馬", MstrName)

            ' 再描画の停止
            SuspendLayout()

        Catch ex As Exception
            GsbError(ex.ToString)

        Finally
            ' 再描画の再開
            ResumeLayout()
        End Try

    End Sub
#End Region


#Region "メニュー制御"

    ''' <summary>
    ''' Handles btnKyosoba.Click
    ''' </summary>
    Private Sub btnKyosoba_Click(sender As Object, e As EventArgs) Handles btnKyosoba.Click

        ' The watch-event check drops rapid repeat clicks. The Tag holds the trimmed pedigree
        ' number stored during the lookup, passed to the main form's jump list with kind 1.
        Try
            '■時系列イベント制御
            If GfnIsCheckWatchEvent() Then Exit Sub  '連続処理チェック

            GfrmUmaMain.GsbOpenFromJumpList(1, btnKyosoba.Tag, Me, "", Nothing)

        Catch ex As Exception
            GsbError(ex.ToString)

        End Try
    End Sub

#End Region


#Region "初期表示処理（主処理）"
    ''' <summary>
    ''' フォームが表示された時に初期表示処理
    ''' </summary>
    ''' <returns>初期表示に成功した場合はTrue</returns>
    Public Overrides Function GfnShowFormMain() As Boolean

        Dim blnOK As Boolean

        Try
            'リターン初期化
            blnOK = False

            '項目初期化
            MsbInitForm()

            '繁殖馬基本情報
            blnOK = MfnSelectJV_HN_HANSYOKU()

        Catch ex As Exception
            Throw ex
        End Try

        ' False when the breeding record is not found or a retry is pending; exceptions propagate
        ' to the caller instead.
        Return blnOK

    End Function
#End Region

#Region "項目初期化"
    ''' <summary>
    ''' フォームの初期化を行う
    ''' </summary>
    ''' <remarks>フォーム内の項目の値をクリアする</remarks>
    Private Sub MsbInitForm()

        Try
            ' 各項目初期化
            MstrName = ""                   ' 馬名
            lblMakeDate.Text = ""           ' YYYYMMDD
            lblName.Text = ""
            lblNameEng.Text = ""
            lblBirthYear.Text = ""
            lblHinsyu.Text = ""
            lblSex.Text = ""
            lblKeiro.Text = ""
            lblSanchi.Text = ""
            lblOrigin.Text = ""
            ' Both containers fill their parent so the hosted pedigree sub-form gets the remaining
            ' space.
            pnlKetto.Dock = DockStyle.Fill
            spcKetto.Dock = DockStyle.Fill

        Catch ex As Exception
            Throw ex
        End Try

    End Sub
#End Region

#Region "情報設定月日の最新ソート順"
    ''' <summary>
    ''' 情報設定月日の最新ソート順でデータを取得する
    ''' </summary>
    ''' <returns>取得できた場合はTrue</returns>
    Private Function MfnSelectJV_HN_HANSYOKU() As Boolean

        Dim blnOK As Boolean
        Dim blnUmaOK As Boolean

        Dim i As Integer
        Dim intBirthYear As Integer
        Dim strHansyokuNum As String

        Dim rstcJV_HN_HANSYOKU As JVLink_Stluct.JV_HN_HANSYOKU
        Dim rstcJV_HY_BAMEIORIGIN As JVLink_Stluct.JV_HY_BAMEIORIGIN
        Dim rstcJV_UM_UMA As JVLink_Stluct.JV_UM_UMA
        Dim rstcJV_HN_HANSYOKU_3 As JVLink_Stluct.JV_HN_HANSYOKU

        Try

            blnOK = False       'リターンの初期化

            ' 繁殖馬基本 を読み込む
            rstcJV_HN_HANSYOKU = Nothing
            rstcJV_HY_BAMEIORIGIN = Nothing
            rstcJV_UM_UMA = Nothing
            rstcJV_HN_HANSYOKU_3 = Nothing

            ' If the breeding record cannot be read, no label is filled and blnOK stays False.
            If clsMasterCom.GfnSelectJV_HN_HANSYOKU(MstrCode, rstcJV_HN_HANSYOKU, Me) = True Then

                lblMakeDate.Text = GfnSetFormatMakeDate(rstcJV_HN_HANSYOKU.head.MakeDate)
                ' 正式名称
                MstrName = rstcJV_HN_HANSYOKU.Bamei.Trim.ToString
                lblName.Text = MstrName
                '  英字表記
                lblNameEng.Text = rstcJV_HN_HANSYOKU.BameiEng.Trim.ToString

                '生年がとれるなら
                If Integer.TryParse(rstcJV_HN_HANSYOKU.BirthYear, intBirthYear) Then
                    ' The year label is set only for a numeric value above zero; a non-numeric
                    ' value or zero leaves it blank.
                    If intBirthYear > 0 Then
                        lblBirthYear.Text = intBirthYear.ToString & "年"
                    End If
                End If

                ' 品種コード
                lblHinsyu.Text = JVData_CodeInf.GfnGetName_Hinsyu(rstcJV_HN_HANSYOKU.HinsyuCD)
                ' 性別コード
                lblSex.Text = JVData_CodeInf.GfnGetName_Sex(rstcJV_HN_HANSYOKU.SexCD)
                ' 毛色コード
                lblKeiro.Text = JVData_CodeInf.GfnGetName_Keiro(rstcJV_HN_HANSYOKU.KeiroCD)
                ' 生産地名
                lblSanchi.Text = rstcJV_HN_HANSYOKU.SanchiName.Trim.ToString

                ' 繁殖馬マスタ.持込区分＆輸入年から表示文字列を生成する処理
                ' 備考：繁殖馬TBLマスタ一覧参照
                lblHansyoku.Text = mdlUmaCmn.GfnGetHansyokuMochiNm(rstcJV_HN_HANSYOKU.HansyokuMochiKubun, rstcJV_HN_HANSYOKU.ImportYear)

                ' 由来 を読み込む
                If clsMasterCom.GfnSelectJV_HY_BAMEIORIGIN(MstrCode, rstcJV_HY_BAMEIORIGIN, Me) Then
                    lblOrigin.Text = rstcJV_HY_BAMEIORIGIN.Origin.Trim.ToString
                Else
                    '初期設定復旧中のレコード読込失敗はリトライ
                    If RetryFlag = True Then Return False
                    ' A missing origin shows a fixed text unless RetryFlag is set, in which case
                    ' the function returns False before any pedigree is built.
                    lblOrigin.Text = "無し"
                End If


                ' キー情報無しの場合は競走馬情報不明
                If rstcJV_HN_HANSYOKU.KettoNum = "0000000000" Then
                    btnKyosoba.Visible = False
                    blnUmaOK = False
                Else
                    btnKyosoba.Tag = rstcJV_HN_HANSYOKU.KettoNum.Trim.ToString
                    blnUmaOK = clsMasterCom.GfnSelectJV_UM_UMA(rstcJV_HN_HANSYOKU.KettoNum, rstcJV_UM_UMA, Me)

                    If blnUmaOK Then
                        btnKyosoba.Visible = True
                    Else
                        '初期設定復旧中のレコード読込失敗はリトライ
                        If RetryFlag = True Then Return False
                    End If
                End If

                ' The fallback also runs when the racehorse lookup failed without a retry. Either
                ' way, Ketto3Info is then given to MsbInitKetto3Info, and if that sets RetryFlag
                ' the function leaves with False.
                If blnUmaOK = False Then

                    ' 繁殖馬マスタより取得した血統情報での血統情報作成

                    'JV-UMデータ初期化
                    rstcJV_UM_UMA.Initialize()

                    '３代血統情報設定（終了）
                    For i = 0 To 13
                        ' Every one of the 14 slots is cleared first, so any slot that a failed
                        ' lookup never reaches shows an empty number and name.
                        rstcJV_UM_UMA.Ketto3Info(i) = Nothing
                        rstcJV_UM_UMA.Ketto3Info(i).HansyokuNum = ""
                        rstcJV_UM_UMA.Ketto3Info(i).Bamei = ""
                    Next

                    ' Slots 0 and 1 are the sire and dam, and they seed the walk of the tree.
                    rstcJV_UM_UMA.Ketto3Info(0).HansyokuNum = rstcJV_HN_HANSYOKU.HansyokuFNum
                    rstcJV_UM_UMA.Ketto3Info(1).HansyokuNum = rstcJV_HN_HANSYOKU.HansyokuMNum

                    For i = 0 To 13
                        strHansyokuNum = rstcJV_UM_UMA.Ketto3Info(i).HansyokuNum

                        '繁殖馬テーブル(アドオン用)取得
                        If clsMasterCom.GfnSelectJV_HN_HANSYOKU(strHansyokuNum, rstcJV_HN_HANSYOKU_3, Me) Then

                            rstcJV_UM_UMA.Ketto3Info(i).Bamei = rstcJV_HN_HANSYOKU_3.Bamei

                            If i <= 5 Then
                                ' Slot i's parents go to slots 2i+2 and 2i+3: i=0 fills 2 and 3,
                                ' i=1 fills 4 and 5, and i=5 fills 12 and 13. Slots 6 to 13 are
                                ' the third generation and have no slots for their parents, hence
                                ' the i <= 5 limit. Because the loop runs upward, each slot's
                                ' number is written before the loop reaches it. An Exit For on
                                ' retry leaves the remaining slots blank.
                                rstcJV_UM_UMA.Ketto3Info(i + ((i + 1) * 1) + 1).HansyokuNum = rstcJV_HN_HANSYOKU_3.HansyokuFNum
                                rstcJV_UM_UMA.Ketto3Info(i + ((i + 1) * 1) + 2).HansyokuNum = rstcJV_HN_HANSYOKU_3.HansyokuMNum
                            End If

                        Else
                            '初期設定復旧中のレコード読込失敗はリトライ
                            If RetryFlag = True Then Exit For
                        End If
                    Next
                End If

                ' ３代血統情報設定（開始）
                MsbInitKetto3Info(1, Me.spcKetto.Name, "frmDBS001301", rstcJV_UM_UMA.Ketto3Info)

                ' 読み込み失敗は以降の処理を行わない。
                If RetryFlag = True Then Exit Try

                ' 取得できた場合はTrue
                blnOK = True

            End If

        Catch ex As Exception
            Throw ex

        Finally
            ' The structures are reset on every exit path, including a rethrown exception.
            rstcJV_HN_HANSYOKU = Nothing
            rstcJV_HY_BAMEIORIGIN = Nothing
            rstcJV_UM_UMA = Nothing
            rstcJV_HN_HANSYOKU_3 = Nothing
        End Try

        Return blnOK

    End Function
#End Region

#Region "３代血統情報（保留）"
    ''' <summary>
    ''' 3代血統情報（保留）
    ''' </summary>
    Private Sub MsbInitKetto3Info(ByVal VintKbn As Integer, _
                                  ByVal VstrAreaNm As String, _
                                  ByVal VstrFormNm As String, _
                                  ByRef RstcKETTO3_INFO() As UmaJVData.JVLink_Stluct.KETTO3_INFO)

        Dim i As Integer

        ' A new sub-form is built on each call and holds the pedigree array given here; VintKbn is
        ' not read.
        Try
            '繁殖馬情報（保留）
            MfrmDBS0013 = New frmDBS0013
            MfrmDBS0013.Ketto3Inf = RstcKETTO3_INFO
            MfrmDBS0013.Name = VstrFormNm
            MfrmDBS0013.Owner = Me

            ' ３代血統情報テーブル取得
            If MfrmDBS0013.GfnShowFormSubMain Then

                ' A nonzero count is treated as True. Scanning backward, the first child with the
                ' same form name (one left by an earlier display) is disposed, so a reload does
                ' not stack duplicates. After that, GsPanelFrmTransition places the new sub-form
                ' into the area named VstrAreaNm.
                If Me.spcKetto.Panel2.Controls.Count Then
                    For i = Me.spcKetto.Panel2.Controls.Count - 1 To 0 Step -1
                        ' フォーム名まで同じ場合を一致とする
                        If Me.spcKetto.Panel2.Controls(i).Name = VstrFormNm Then
                            ' 削除
                            Me.spcKetto.Panel2.Controls(i).Dispose()
                            Exit For
                        End If
                    Next
                End If

                'パネル遷移（開始）
                GsPanelFrmTransition(Me, MfrmDBS0013, VstrAreaNm)

            Else
                ' 読み込みリトライ
                RetryFlag = True
                ' When the sub-form cannot load its data, RetryFlag tells MfnSelectJV_HN_HANSYOKU
                ' to return False, and the unused sub-form is closed and released.
                MfrmDBS0013.Close()
                MfrmDBS0013.Dispose()
                MfrmDBS0013 = Nothing
            End If

        Catch ex As Exception
            Throw ex
        End Try

    End Sub
#End Region

#Region "画面の再読み込み"
    ''' <summary>
    ''' 画面の再読み込み
    ''' </summary>
    Public Overrides Function GfnReloadMain() As Boolean
        ' The cursor and layout are restored in Finally even when GfnShowForm throws. A pending
        ' reload request is cleared only after the redisplay completes.
        Try

            ' 再描画の停止
            Me.SuspendLayout()
            ' マウスカーソルを砂時計にする
            Me.Cursor = Cursors.WaitCursor

            ' フォーム表示
            GfnShowForm()

            If ReloadFlag = True Then ReloadFlag = False

        Catch ex As Exception
            Throw ex

        Finally
            ' マウスカーソルを元に戻す
            Me.Cursor = Cursors.Default
            ' 再描画の再開
            ResumeLayout()
        End Try

        ' True whenever no exception escaped, whatever GfnShowForm reported.
        Return True

    End Function
#End Region

End Class
