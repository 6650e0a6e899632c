' Shows one racecourse course's description, renovation date, venue, distance, track and course
' image. Callers set the four key properties before the form loads. The Load handler then runs
' fnInit, which reads the course record keyed on those values. It then looks up the image using
' the record's renovation date followed by the same codes. Load repeats fnInit while it fails and
' RetryFlag is still set afterwards.
Option Explicit On
Option Strict On

Imports UmaJVData.JVLink_Stluct
Imports UmaJVData.JVData_IndexInf
Imports UmaJVData.JVData_CodeInf
Imports AMSDatabase.AMSDatabase
Imports AmsDb.AmsDb

Public Class frmCRS0010
    Inherits frmUmaBase

    ''' <summary>
    ''' fnInit reads this backing field directly, so it must be set before Load for the course
    ''' lookup key to include it.
    ''' </summary>
    Private MKaisaibi As String
    ''' <summary>
    ''' 開催日を取得または設定します。
    ''' </summary>
    Public Property Kaisaibi() As String
        Get
            Kaisaibi = MKaisaibi
        End Get
        Set(ByVal value As String)
            MKaisaibi = value
        End Set
    End Property

    Private MJyoCD As String
    ''' <summary>
    ''' 場所コードを取得または設定します。
    ''' </summary>
    Public Property JyoCD() As String
        Get
            JyoCD = MJyoCD
        End Get
        Set(ByVal value As String)
            MJyoCD = value
        End Set
    End Property

    Private MKyoriCD As String
    ''' <summary>
    ''' 距離コードを取得または設定します。
    ''' </summary>
    Public Property KyoriCD() As String
        Get
            KyoriCD = MKyoriCD
        End Get
        Set(ByVal value As String)
            MKyoriCD = value
        End Set
    End Property


    Private MTrackCD As String
    ''' <summary>
    ''' トラックコードを取得または設定します。
    ''' </summary>
    Public Property TrackCD() As String
        Get
            TrackCD = MTrackCD
        End Get
        Set(ByVal value As String)
            MTrackCD = value
        End Set
    End Property

    ''' <summary>
    ''' フォームロード時処理
    ''' 初期処理を行い、フォームを継続表示・非表示にする
    ''' </summary>
    ''' <param name="sender">発生元オブジェクト</param>
    ''' <param name="e">イベントデータ</param>
    Private Sub frmCFG0010_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            ' RetryFlag is cleared at the start of each pass, so only a failed fnInit that leaves
            ' it set (through the retry dialog) causes another attempt; success or a plain failure
            ' ends the loop.
            Do

                'リトライフラグの初期設定
                RetryFlag = False

                '初期処理
                If fnInit() Then

                    Exit Do

                Else

                    '初期処理が失敗し、リトライフラグが立っていない場合は終了する
                    If RetryFlag = False Then
                        Exit Do
                    End If

                End If

            Loop

        Catch ex As Exception

            'エラーメッセージの表示
            GsbError(ex.ToString)

        End Try
    End Sub

    ''' <summary>
    ''' [閉じる]ボタン押下時処理
    ''' 画面を閉じる
    ''' </summary>
    ''' <param name="sender">発生元オブジェクト</param>
    ''' <param name="e">イベントデータ</param>
    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Try     '例外処理有り

            'フォームを閉じる
            Me.Close()


        Catch ex As Exception

            'エラーメッセージの表示
            GsbError(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' 初期処理
    ''' フォームの初期表示を行います。
    ''' </summary>
    ''' <returns>True：初期表示に成功、False：初期表示に失敗しました</returns>
    Public Function fnInit() As Boolean

        Dim resCourseImage As COURSE_IMG = Nothing          'コースイメージ
        Dim indexCourseImage As COURSE_IMG_INDEX_0 = Nothing
        ' A separate database instance is used for the image table, so the image read does not
        ' share state with the course read on dbJyd.
        Dim dbJydImg As New AMSDatabase.AMSDatabase(clsJvnDb)  'JVﾃﾞｰﾀﾍﾞｰｽインスタンス（コースイメージ用）
        Dim resCourseInf As JV_CS_COURSE = Nothing                 ' コース情報
        Dim indexCourseInf As JV_CS_COURSE_INDEX_0 = Nothing      ' コース情報インデックス
        Dim dbJyd As New AMSDatabase.AMSDatabase(clsJvnDb)  'JVﾃﾞｰﾀﾍﾞｰｽインスタンス
        Dim Ret As Integer = 0                              ' 関数戻り値
        Dim retReadByte As String = ""                      ' テーブル読込データ
        Dim retImgByte() As Byte = Nothing
        Dim retImageData() As Byte = Nothing
        Dim retImage As Bitmap = Nothing
        Dim blnImageCheck As Boolean = True
        Dim blnCourseCheck As Boolean = True        'コース情報が存在するか否か
        Dim strKaishuDate As String = String.Empty

        ' The wait cursor stays until the Finally block restores it on every exit, including the
        ' early Return False paths.
        Me.Cursor = Cursors.WaitCursor

        Try

            'コース情報インデックス初期化
            indexCourseInf.Initialize()

            'キー値を設定する
            indexCourseInf.JyoCD = MJyoCD
            indexCourseInf.Kyori = MKyoriCD
            ' This goes through the property rather than MTrackCD, but both give the same value.
            indexCourseInf.TrackCD = TrackCD
            indexCourseInf.KaishuDate = MKaisaibi
            indexCourseInf.SetIndex()

            '----------------------------------------------------------------------
            'データベースから読み込み
            '----------------------------------------------------------------------
            Ret = GfnDataSelect(dbJyd _
                                , "JV_CS_COURSE" _
                                , 0 _
                                , indexCourseInf.stcIndexInfo _
                                , COMPPARE.FIRST_MATCH _
                                , READMODE.READ_EQUAL _
                                , retReadByte _
                                )

            ' On a failed read with no retry requested, the flag below makes fnInit return False
            ' later, and Load then stops retrying.
            If Ret <> 0 Then
                'リトライダイアログ表示
                GfnSetRetryFlag(Me, Ret)

                'リトライ（中止の場合も）であれば、失敗として処理を抜ける
                If RetryFlag Then
                    Return False
                End If

                blnCourseCheck = False
            Else
                'コース情報を読込む
                resCourseInf.SetData(retReadByte)
                ' Only the venue, distance and track codes are checked against the request; the
                ' record's renovation date is not part of this check.
                If resCourseInf.JyoCD & resCourseInf.Kyori & resCourseInf.TrackCD = MJyoCD & MKyoriCD & MTrackCD Then
                    ' Half-width punctuation is first turned into full-width, then a line break is
                    ' added after each full-width period, so "A｡B" becomes "A。", a new line, then
                    ' "B".
                    Me.txtSetsumei.Text = resCourseInf.CourseEx.ToString.Trim.Replace("､", "、").Replace("｡", "。").Replace("。", "。" & System.Environment.NewLine)
                    ' Year, month and day are joined with no separator, and no padding is added
                    ' here; this string starts the image key below.
                    strKaishuDate = resCourseInf.KaishuDate.Year & resCourseInf.KaishuDate.Month & resCourseInf.KaishuDate.Day
                    lblKaisyuDate.Text = resCourseInf.KaishuDate.Year & "/" & resCourseInf.KaishuDate.Month & "/" & resCourseInf.KaishuDate.Day
                Else
                    Me.txtSetsumei.Text = ""
                    lblKaisyuDate.Text = ""
                    blnCourseCheck = False
                End If

                '競馬場
                lblKeibajo.Text = GfnGetName_Keibajo(MJyoCD)
                lblKyori.Text = MKyoriCD & "m"
                lblTrack.Text = GfnGetName_Track(MTrackCD)
                ' The two spaces after the turn direction are replaced with a line break so the
                ' label wraps after "左回り" or "右回り".
                lblTrack.Text = lblTrack.Text.Replace("左回り  ", "左回り" & vbCrLf)
                lblTrack.Text = lblTrack.Text.Replace("右回り  ", "右回り" & vbCrLf)
            End If

            'コース画像情報インデックス初期化
            If blnCourseCheck Then
                indexCourseImage.Initialize()

                'キー値を設定する（改修年月日+場所CD+距離+トラック)
                indexCourseImage.Course = strKaishuDate & MJyoCD & MKyoriCD & MTrackCD
                indexCourseImage.SetIndex()

                'データベースから読み込み
                Ret = GfnDataSelect(dbJydImg _
                                    , "COURSE_IMG" _
                                    , 0 _
                                    , indexCourseImage.stcIndexInfo _
                                    , COMPPARE.PARTIAL_MATCH _
                                    , READMODE.READ_FIRST _
                                    , retImgByte _
                                    )

                If Ret = 0 Then
                    'コース画像を読込む
                    resCourseImage.SetData(retImgByte)
                    retImageData = resCourseImage.ImageData
                    ' Empty image data skips the conversion, so the picture box keeps its current
                    ' image while fnInit still returns True.
                    If retImageData.Length = 0 Then
                        blnImageCheck = False
                    Else
                        'イメージを読込む
                        GfnCovImagData(retImageData, Me.picImage.Image)
                    End If
                Else
                    'リトライダイアログ表示
                    GfnSetRetryFlag(Me, Ret)

                    'リトライ（中止の場合も）であれば、失敗として処理を抜ける
                    If RetryFlag Then
                        ' When the image read fails and no retry is requested, execution falls
                        ' through to Return True, so the form still shows the course text without
                        ' an image.
                        Return False
                    End If
                End If
            Else
                'コース情報なし
                Return False
            End If

            '初期処理正常終了
            Return True

        Catch ex As Exception

            'エラーメッセージの表示
            GsbError(ex.ToString)

            '初期処理異常終了
            Return False

        Finally
            ' This runs after any Return inside the Try block, so the cursor is reset whether
            ' initialization succeeds, fails or throws.
            Me.Cursor = Cursors.Default

        End Try


    End Function

End Class
