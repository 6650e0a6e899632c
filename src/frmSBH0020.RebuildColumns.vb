' Rebuilds the vertical race card from the rows of MMainDtlData, in either a results layout or an
' entry layout chosen by the Boolean argument. Each row fills one numbered slot. A slot's controls
' are found by names such as lblWakuban, lblUmaban and pnlUmaban with the slot number added to the
' end, and unused slots up to 18 are blanked. Silk images are read for each row from the FUKU_IMG
' table through an AMSDatabase wrapper, falling back to a "No_Image" key. In results mode the slot
' columns are then moved so runners show by finishing position and then by status group; in entry
' mode they stay in slot order. Both modes size the visible panel to at most 18 columns of 52
' pixels and end by rechecking the scroll buttons.
Option Explicit On

Imports AMSControl
Imports AMSBase
Imports AmsDb
Imports UmaJVData

Partial Public Class frmSBH0020
    Inherits frmUmaBase

#Region "エリア・関数"

    ''' <summary>
    ''' フォームモードに合わせてレイアウト・出馬表再生成クラス
    ''' </summary>
    ''' <param name="VIsKekka">結果モードフラグ</param>
    ''' <returns>True:正常終了</returns>
    ''' <remarks></remarks>
    Private Function fnBachuReCreate(ByVal VIsKekka As Boolean) As Boolean

        ' The result is True once both panels are laid out and the scroll buttons are rechecked;
        ' any exception is logged and rethrown, so a caller gets either True or an exception.
        ' vLoopCnt1 is reused: first as the row index into MMainDtlData, later as the index into
        ' each placement list and as a slot number.
        Dim vLoopCnt1 As Integer
        Dim vUmaMeiBuff As String
        ' A new FUKU_IMG is made for each named runner before its lookups, and SetData fills it
        ' from the bytes in vDatabuff.
        Dim vImgData As JVLink_Stluct.FUKU_IMG
        Dim vFuku_ImgIndex As JVData_IndexInf.FUKU_IMG_INDEX_0
        ' The one buffer the FUKU_IMG reads return their bytes in, shared by every lookup of every
        ' row in this call.
        Dim vDatabuff() As Byte = Nothing
        ' Slot numbers start at 1 because they are added to control names such as lblWakuban1;
        ' this value moves forward by one for every data row, named or not.
        Dim vRecActive As Integer
        Dim vRetCode As Integer
        Dim objJvn As AMSDatabase.AMSDatabase

        '現在アクティブになっているレコード番号保持
        vRecActive = 1

        ' The wrapper over clsJvnDb is the database handle passed to every FUKU_IMG read below.
        objJvn = New AMSDatabase.AMSDatabase(clsJvnDb)
        ' The tooltip object is created once and kept in the field. On later rebuilds RemoveAll
        ' drops the tips attached last time, so a slot whose new name fits does not keep a
        ' previous runner's full name.
        If MtoolTipShutsubahyo Is Nothing Then
            MtoolTipShutsubahyo = New ToolTip(components)
        Else
            MtoolTipShutsubahyo.RemoveAll()
        End If

        With Me

            '残す列数
            Dim vRemainingColumn As Integer

            '配置した馬の頭数
            Dim vBmCount As Integer = 0

            '出走頭数
            Dim vSyussoTotal As Integer = 0

            '確定順位取得用
            Dim vKakuteiJyuni As Integer = 0

            '優勝馬用ゼッケン番号保持用
            Dim vYusyoZekken As Integer = 0

            '枠順用
            Dim vWakuArray() As Integer = Nothing

            '取消
            Dim vCnt_Torisuki As Integer = 0
            ' Each status list grows by one element per runner with ReDim Preserve and stores slot
            ' numbers, not row indexes; its counter is both the element count and the next free
            ' index.
            Dim vTorisukiArray() As Integer = Nothing

            '除外
            Dim vCnt_Jyogai As Integer = 0
            Dim vJyogaiArray() As Integer = Nothing

            '競走中止
            Dim vCnt_Tyusi As Integer = 0
            Dim vTyusiArray() As Integer = Nothing

            '失格
            Dim vCnt_Sikaku As Integer = 0
            Dim vSikakuArray() As Integer = Nothing

            '同着
            Dim vCnt_Doutyaku As Integer = 0
            ' Runners with IJyoCD "5" go here and are placed right after the ranked runners,
            ' before the other status groups.
            Dim vDoutyakuArray() As Integer = Nothing

            ' Finishing positions already met in this pass, used to spot a second runner with the
            ' same position.
            Dim vJyuniCnt As New ArrayList
            ' Holds Rows.Count + 1 counters, indexed by finishing position minus one. After a
            ' repeat of a position, its counter holds how many runners share it, so the next
            ' runner with that position is pushed one further.
            Dim vJyuniarrayCnt() As Integer = New Integer(MMainDtlData.Rows.Count) {}

            ' Despite its name, this tracks the largest position index used so far; vWakuArray is
            ' always grown to exactly this many elements, and the placement loop runs over 1 to
            ' this value.
            Dim vSikakuBuff As Integer = 0

            ' The main panel stays hidden while slots are filled and moved, and the Finally block
            ' shows it again even if an exception escapes.
            Try

                '出馬表領域非表示
                .pnlTateShutsubahyoMain.Visible = False

                ' Results mode: fills slots as in entry mode and also records each runner's
                ' finishing position or status, then moves columns by that order instead of by
                ' slot number.
                If (VIsKekka) Then

                    '順位表示

                    For vLoopCnt1 = 0 To MMainDtlData.Rows.Count - 1

                        '競走馬名が未設定の場合
                        If GfnCStr(MMainDtlData.Rows(vLoopCnt1).Item("KettoNum").ToString.Trim) = "" Then

                            '出走頭数を加算
                            vSyussoTotal = vSyussoTotal + 1

                            ' A row without KettoNum still uses up a slot and counts toward
                            ' vSyussoTotal. Its column is made again empty, and it joins the last
                            ' ordering list, with "", "0" and "1".
                            ReDim Preserve vTorisukiArray(vCnt_Torisuki)
                            vTorisukiArray(vCnt_Torisuki) = GfnCStr(vRecActive)
                            vCnt_Torisuki = vCnt_Torisuki + 1
                            sbDeleteBacyuCtrlTate(vRecActive, .pnlTateShutsubahyoSub)
                            sbMakeBacyuCtrlTate(vRecActive, .pnlTateShutsubahyoSub)
                            vRecActive = vRecActive + 1
                        Else
                            '競走馬名が設定されている場合

                            vImgData = New JVLink_Stluct.FUKU_IMG
                            '画像用インデックス設定
                            vFuku_ImgIndex.Initialize()
                            ' The silk lookup is keyed by the row's Fukusyoku value; SetIndex
                            ' builds the index info that GfnDataSelect reads with an equality
                            ' match.
                            vFuku_ImgIndex.Fukusyoku = CStr(MMainDtlData.Rows(vLoopCnt1).Item("Fukusyoku"))
                            vFuku_ImgIndex.SetIndex()

                            '画像データ取得(5778)
                            vRetCode = GfnDataSelect(objJvn, "FUKU_IMG", 0, vFuku_ImgIndex.stcIndexInfo, AmsDb.AmsDb.COMPPARE.EQ, AmsDb.AmsDb.READMODE.READ, vDatabuff, Nothing)


                            ' Non-zero means the read did not return a record; only the not-found
                            ' code leads to a retry.
                            If vRetCode <> 0 Then

                                ' Not found: the key is rebuilt with "No_Image" and read again, so
                                ' a runner with an unknown silk still shows the placeholder
                                ' picture.
                                If vRetCode = AmsDb.AmsDb.DB_KEY_NOTHING Then

                                    vFuku_ImgIndex.Initialize()
                                    vFuku_ImgIndex.Fukusyoku = "No_Image"
                                    vFuku_ImgIndex.SetIndex()

                                    '画像データ取得(5778)
                                    vRetCode = GfnDataSelect(objJvn, "FUKU_IMG", 0, vFuku_ImgIndex.stcIndexInfo, AmsDb.AmsDb.COMPPARE.EQ, AmsDb.AmsDb.READMODE.READ, vDatabuff, Nothing)


                                    ' Only failures other than not-found are logged, so a missing
                                    ' placeholder record passes silently and the picture is not
                                    ' set.
                                    If vRetCode <> 0 AndAlso
                                       vRetCode <> AmsDb.AmsDb.DB_KEY_NOTHING Then
                                        Call GsbOutputLogError("勝負服画像取得エラー" & vRetCode.ToString())
                                    End If
                                Else
                                    ' Any other read error is logged without a retry, and the row
                                    ' goes on with no image.
                                    Call GsbOutputLogError("勝負服画像取得エラー" & vRetCode.ToString())
                                End If
                            Else

                                '勝負服データをセット
                                vImgData.SetData(vDatabuff)

                                '-------------------------
                                '----勝負服データが空の場合----
                                '-------------------------
                                If vImgData.ImageData.Length = 0 Then

                                    ' A record was found but its image bytes are empty, so the
                                    ' placeholder is read in the same way as for a missing key.
                                    vFuku_ImgIndex.Initialize()
                                    vFuku_ImgIndex.Fukusyoku = "No_Image"
                                    vFuku_ImgIndex.SetIndex()

                                    '画像データ取得(5778)
                                    vRetCode = GfnDataSelect(objJvn, "FUKU_IMG", 0, vFuku_ImgIndex.stcIndexInfo, AmsDb.AmsDb.COMPPARE.EQ, AmsDb.AmsDb.READMODE.READ, vDatabuff, Nothing)


                                    If vRetCode <> 0 AndAlso
                                       vRetCode <> AmsDb.AmsDb.DB_KEY_NOTHING Then
                                        Call GsbOutputLogError("勝負服画像取得エラー" & vRetCode.ToString())
                                    End If
                                End If
                            End If


                            ' Loads whatever the last read left in vDatabuff into vImgData. This
                            ' is how the placeholder image reaches vImgData; for a direct hit it
                            ' loads the same bytes a second time. A buffer of one byte or less is
                            ' not loaded.
                            If vDatabuff Is Nothing = False AndAlso
                               vDatabuff.Length > 1 Then


                                '勝負服データをセット
                                vImgData.SetData(vDatabuff)

                            End If

                            '処理追加(条件がCStrで判定している為、正しく確定順位をもっていないっぽい)
                            vKakuteiJyuni = GfnCInt(MMainDtlData.Rows(vLoopCnt1).Item("KakuteiJyuni"))

                            '確定順位が空の場合 ==> 取消,中止,失格など
                            If vKakuteiJyuni = 0 Then

                                '除外(取消)でないか
                                '失格や中止も除く
                                Select Case MMainDtlData.Rows(vLoopCnt1).Item("IJyoCD")

                                    '----------
                                    '----取消----
                                    '----------
                                    Case "", "0", "1"

                                        '取消馬領域を用意
                                        ReDim Preserve vTorisukiArray(vCnt_Torisuki)

                                        '取消馬数分インクリメント
                                        vTorisukiArray(vCnt_Torisuki) = GfnCStr(vRecActive)
                                        ' These runners are placed last among the groups, after
                                        ' the dead-heat, disqualified, excluded and stopped lists,
                                        ' in row order.
                                        vCnt_Torisuki = vCnt_Torisuki + 1

                                        '---------------
                                        '----競走中止----
                                        '---------------
                                    Case "2"

                                        '競争中止馬領域を用意
                                        ReDim Preserve vTyusiArray(vCnt_Tyusi)

                                        '競争中止馬数分インクリメント
                                        vTyusiArray(vCnt_Tyusi) = GfnCStr(vRecActive)
                                        ' IJyoCD "2" runners are placed after the excluded group
                                        ' and before the last list.
                                        vCnt_Tyusi = vCnt_Tyusi + 1

                                        '---------
                                        '----除外----
                                        '---------
                                    Case "3"

                                        '除外馬領域を用意
                                        ReDim Preserve vJyogaiArray(vCnt_Jyogai)

                                        '除外馬数分インクリメント
                                        vJyogaiArray(vCnt_Jyogai) = GfnCStr(vRecActive)
                                        ' IJyoCD "3" runners are placed after the disqualified
                                        ' group.
                                        vCnt_Jyogai = vCnt_Jyogai + 1

                                        '---------
                                        '----失格----
                                        '---------
                                    Case "4"

                                        '失格馬領域を用意
                                        ReDim Preserve vSikakuArray(vCnt_Sikaku)

                                        '失格馬数分インクリメント
                                        vSikakuArray(vCnt_Sikaku) = GfnCStr(vRecActive)
                                        ' IJyoCD "4" runners are placed right after the dead-heat
                                        ' group.
                                        vCnt_Sikaku = vCnt_Sikaku + 1

                                        '---------------
                                        '----その他(同着)----
                                        '---------------
                                    Case "5"

                                        '同着馬領域を用意
                                        ReDim Preserve vDoutyakuArray(vCnt_Doutyaku)
                                        ' The slot number is stored, and the counter gives the
                                        ' next index and the group size.
                                        vDoutyakuArray(vCnt_Doutyaku) = GfnCStr(vRecActive)
                                        vCnt_Doutyaku = vCnt_Doutyaku + 1

                                        ' A runner with no position and an IJyoCD not listed in
                                        ' this Select joins the last list, with "", "0" and "1".
                                    Case Else
                                        ReDim Preserve vTorisukiArray(vCnt_Torisuki)
                                        vTorisukiArray(vCnt_Torisuki) = GfnCStr(vRecActive)
                                        vCnt_Torisuki = vCnt_Torisuki + 1
                                End Select
                            Else
                                '  順位ありの場合
                                If vJyuniCnt.Contains(vKakuteiJyuni) Then
                                    ' Repeated position: the index is pushed past the runners
                                    ' already holding it. Example: the first runner at 3 is stored
                                    ' at index 2; the second sees counter 0, so it becomes 4; the
                                    ' third sees counter 2 and becomes 5.
                                    vKakuteiJyuni = vKakuteiJyuni + IIf(GfnCDec(vJyuniarrayCnt(vKakuteiJyuni - 1)) = 0, 1, GfnCDec(vJyuniarrayCnt(vKakuteiJyuni - 1)))
                                    ' The counter for the original position is set to the spread
                                    ' now used plus one. In the example above it becomes 2 after
                                    ' the second runner and 3 after the third, which is what the
                                    ' next repeat adds.
                                    vJyuniarrayCnt(MMainDtlData.Rows(vLoopCnt1).Item("KakuteiJyuni") - 1) = (vKakuteiJyuni - MMainDtlData.Rows(vLoopCnt1).Item("KakuteiJyuni")) + 1
                                Else
                                    ' First runner at this position; only original positions are
                                    ' recorded, not the pushed-on values from the repeat branch.
                                    vJyuniCnt.Add(vKakuteiJyuni)
                                End If
                                ' vWakuArray only grows, to the largest index seen, so a smaller
                                ' position read later fits into the existing array.
                                If vSikakuBuff < vKakuteiJyuni Then
                                    ReDim Preserve vWakuArray(vKakuteiJyuni - 1)
                                    vSikakuBuff = vKakuteiJyuni
                                End If
                                ' Index k - 1 holds the slot of the runner placed k-th; positions
                                ' never filled keep the default 0.
                                vWakuArray(vKakuteiJyuni - 1) = GfnCStr(vRecActive)
                            End If

                            '枠番
                            .pnlTateShutsubahyoSub.Controls("lblWakuban" & vRecActive).Text = MMainDtlData.Rows(vLoopCnt1).Item("Wakuban")

                            '出馬表表示用の枠番色を設定
                            If MMainDtlData.Rows(vLoopCnt1).Item("Wakuban") <> "" Then

                                ' Only called when the frame number is not empty; otherwise the
                                ' label keeps whatever colors it already had.
                                Call SetWakubanColor(vRecActive, MMainDtlData.Rows(vLoopCnt1).Item("Wakuban"))

                            End If

                            '馬番
                            .pnlTateShutsubahyoSub.Controls("lblUmaban" & vRecActive).Text = MMainDtlData.Rows(vLoopCnt1).Item("Umaban")

                            '馬名と縦書き文字を逆順に変換する
                            .pnlTateShutsubahyoSub.Controls("pnlUmaban" & vRecActive).Controls("txtUmaMei" & vRecActive).Text = fnCnvTategaki(MMainDtlData.Rows(vLoopCnt1).Item("Bamei"))

                            '馬名テキスト書き換え
                            vUmaMeiBuff = .pnlTateShutsubahyoSub.Controls("pnlUmaban" & vRecActive).Controls("txtUmaMei" & vRecActive).Text
                            ' fnCnvTategaki output longer than 13 characters is cut to its first
                            ' 12 plus an ellipsis, giving 13. Example: 15 characters become 12
                            ' plus "…", and the tooltip shows the raw Bamei.
                            If vUmaMeiBuff.Length > 13 Then
                                ' The tooltip shows the unconverted Bamei value from the row, not
                                ' the vertical text.
                                Dim toolTip1 As ToolTip = MtoolTipShutsubahyo
                                toolTip1.SetToolTip(.pnlTateShutsubahyoSub.Controls("pnlUmaban" & vRecActive).Controls("txtUmaMei" & vRecActive), MMainDtlData.Rows(vLoopCnt1).Item("Bamei"))
                                vUmaMeiBuff = vUmaMeiBuff.Substring(0, 12) & "…"
                                .pnlTateShutsubahyoSub.Controls("pnlUmaban" & vRecActive).Controls("txtUmaMei" & vRecActive).Text = vUmaMeiBuff
                            End If

                            '生年月日フィールドに 性 年齢 経路 を設定
                            .pnlTateShutsubahyoSub.Controls("pnlUmaban" & vRecActive).Controls("txtSeireishoku" & vRecActive).Text = JVData_CodeInf.GfnGetRyaku_Sex(CStr(MMainDtlData.Rows(vLoopCnt1).Item("SexCD")))
                            ' The field is built from three parts: the sex abbreviation from
                            ' SexCD, the age, and the name from KeiroCD, joined with no separator.
                            With .pnlTateShutsubahyoSub.Controls("pnlUmaban" & vRecActive).Controls("txtSeireishoku" & vRecActive)
                                ' The age is added only when its numeric value is not 0, so a
                                ' missing or zero Barei adds nothing.
                                .Text += IIf(GfnCDec(MMainDtlData.Rows(vLoopCnt1).Item("Barei")).ToString = "0", "", GfnCDec(MMainDtlData.Rows(vLoopCnt1).Item("Barei")).ToString)
                            End With
                            With .pnlTateShutsubahyoSub.Controls("pnlUmaban" & vRecActive).Controls("txtSeireishoku" & vRecActive)
                                ' The name looked up from KeiroCD is appended last, after sex and
                                ' age.
                                .Text += JVData_CodeInf.GfnGetName_Keiro(CStr(MMainDtlData.Rows(vLoopCnt1).Item("KeiroCD")))
                            End With

                            '父馬名()
                            .pnlTateShutsubahyoSub.Controls("pnlUmaban" & vRecActive).Controls("txtChichiMei" & vRecActive).Text = fnCnvTategaki(MMainDtlData.Rows(vLoopCnt1).Item("ChichiMei"))

                            '父馬名取得用バッファ作成
                            vUmaMeiBuff = .pnlTateShutsubahyoSub.Controls("pnlUmaban" & vRecActive).Controls("txtChichiMei" & vRecActive).Text

                            '父馬名('10.8.3 Mod 長いときの処理を追加) 
                            '馬名テキスト書き換え
                            If vUmaMeiBuff.Length > 11 Then
                                ' Sire names use a smaller limit than the horse's own name: above
                                ' 11 characters they are cut to 10 plus an ellipsis.
                                Dim toolTip1 As ToolTip = MtoolTipShutsubahyo
                                toolTip1.SetToolTip(.pnlTateShutsubahyoSub.Controls("pnlUmaban" & vRecActive).Controls("txtChichiMei" & vRecActive), MMainDtlData.Rows(vLoopCnt1).Item("ChichiMei"))

                                vUmaMeiBuff = vUmaMeiBuff.Substring(0, 10) & "…"
                                .pnlTateShutsubahyoSub.Controls("pnlUmaban" & vRecActive).Controls("txtChichiMei" & vRecActive).Text = vUmaMeiBuff
                            End If

                            '母馬名( '10.8.3 Mod 長いときの処理を追加) 
                            '母馬名()
                            .pnlTateShutsubahyoSub.Controls("pnlUmaban" & vRecActive).Controls("txtHahaMei" & vRecActive).Text = fnCnvTategaki(MMainDtlData.Rows(vLoopCnt1).Item("HahaMei"))

                            '母馬名取得用バッファ作成
                            vUmaMeiBuff = .pnlTateShutsubahyoSub.Controls("pnlUmaban" & vRecActive).Controls("txtHahaMei" & vRecActive).Text

                            '母馬名
                            '馬名テキスト書き換え
                            If vUmaMeiBuff.Length > 11 Then
                                ' Same rule as the sire: above 11 characters the dam name is cut
                                ' to 10 plus "…", and the tooltip shows the raw HahaMei.
                                Dim toolTip1 As ToolTip = MtoolTipShutsubahyo
                                toolTip1.SetToolTip(.pnlTateShutsubahyoSub.Controls("pnlUmaban" & vRecActive).Controls("txtHahaMei" & vRecActive), MMainDtlData.Rows(vLoopCnt1).Item("HahaMei"))
                                vUmaMeiBuff = vUmaMeiBuff.Substring(0, 10) & "…"
                                .pnlTateShutsubahyoSub.Controls("pnlUmaban" & vRecActive).Controls("txtHahaMei" & vRecActive).Text = vUmaMeiBuff
                            End If

                            '勝負服イメージ
                            If vImgData.ImageData Is Nothing = False AndAlso
                               vImgData.ImageData.Length <> 0 Then

                                '勝負服データコンバート
                                Call GfnCovImagData(vImgData.ImageData, CType(.pnlTateShutsubahyoSub.Controls("pnlUmaban" & vRecActive).Controls("picUniform" & vRecActive), PictureBox).Image)

                            End If

                            'ブリンカー
                            If MMainDtlData.Rows(vLoopCnt1).Item("Blinker") = "1" Then

                                ' Only the exact value "1" shows the blinker label; any other
                                ' value hides it, so a reused slot never keeps an earlier state.
                                .pnlTateShutsubahyoSub.Controls("pnlUmaban" & vRecActive).Controls("lblBlinker" & vRecActive).Visible = True

                            Else

                                .pnlTateShutsubahyoSub.Controls("pnlUmaban" & vRecActive).Controls("lblBlinker" & vRecActive).Visible = False

                            End If

                            ' The raw column text is compared, so only "01" matches here, while
                            ' the GfnCInt value above decides the position.
                            If MMainDtlData.Rows(vLoopCnt1).Item("KakuteiJyuni") = "01" Then

                                '優勝馬のゼッケン保持
                                vYusyoZekken = vRecActive

                            End If

                            '出走頭数を加算
                            vSyussoTotal = vSyussoTotal + 1

                            ' Together with the empty-KettoNum branch, every row takes exactly one
                            ' slot, so slot n always shows row n - 1.
                            vRecActive = vRecActive + 1

                        End If

                    Next

                    '余っている場所をクリアにする
                    For vRecActive = vRecActive To 18

                        '-----------
                        '----枠番----
                        '-----------
                        .pnlTateShutsubahyoSub.Controls("lblWakuban" & vRecActive).Text = ""
                        ' Cleared slots get the system control background and white text, which
                        ' also hides any leftover frame number color.
                        .pnlTateShutsubahyoSub.Controls("lblWakuban" & vRecActive).BackColor = System.Drawing.SystemColors.Control
                        .pnlTateShutsubahyoSub.Controls("lblWakuban" & vRecActive).ForeColor = Color.White

                        '---------------
                        '----ゼッケン----
                        '---------------
                        .pnlTateShutsubahyoSub.Controls("lblUmaban" & vRecActive).Text = ""

                        '-----------
                        '----馬名----
                        '-----------
                        .pnlTateShutsubahyoSub.Controls("pnlUmaban" & vRecActive).Controls("txtUmaMei" & vRecActive).Text = ""

                        '------------------
                        '----生年月日/齢----
                        '------------------
                        .pnlTateShutsubahyoSub.Controls("pnlUmaban" & vRecActive).Controls("txtSeireishoku" & vRecActive).Text = ""

                        '-----------
                        '----父馬名----
                        '-----------
                        .pnlTateShutsubahyoSub.Controls("pnlUmaban" & vRecActive).Controls("txtChichiMei" & vRecActive).Text = ""

                        '-----------
                        '----母馬名----
                        '-----------
                        .pnlTateShutsubahyoSub.Controls("pnlUmaban" & vRecActive).Controls("txtHahaMei" & vRecActive).Text = ""

                        '-------------
                        '----勝負服イメージ----
                        '-------------
                        CType(.pnlTateShutsubahyoSub.Controls("pnlUmaban" & vRecActive).Controls("picUniform" & vRecActive), PictureBox).Image = Nothing

                        ' Each cleared slot also counts, so with fewer than 18 rows the total
                        ' reaches 18. Example: 12 rows plus 6 cleared slots give 18; with more
                        ' than 18 rows this loop does not run.
                        vSyussoTotal = vSyussoTotal + 1

                    Next

                    '********************************************
                    '   配置した出走馬と未出走馬の領域を揃える
                    '********************************************

                    '残す列数( 10.10.4 Mod ４頭立てでもとりあえずエラーが出ないようにする)
                    vRemainingColumn = vSyussoTotal
                    ' The visible panel never shows more than 18 columns; the rest are reached by
                    ' scrolling the sub panel.
                    If vSyussoTotal > 18 Then
                        vRemainingColumn = 18
                    End If

                    '列の幅()
                    .pnlTateShutsubahyoMain.Width = (52 * vRemainingColumn)
                    ' The main panel ends exactly at the left edge of pnlUmabanHeader. Example: 18
                    ' columns give width 936, placed 936 pixels left of the header.
                    .pnlTateShutsubahyoMain.Left = .pnlUmabanHeader.Left - (52 * vRemainingColumn)

                    ' The sub panel holds every column. Its Left is zero or negative, so its right
                    ' end lines up with the main panel's right edge. Example: 20 columns give
                    ' width 1040 and Left -104.
                    .pnlTateShutsubahyoSub.Width = (52 * vSyussoTotal)
                    .pnlTateShutsubahyoSub.Left = .pnlTateShutsubahyoMain.Width - (52 * vSyussoTotal)

                    ' vBmCount is the 1-based count of the column being placed, counted from the
                    ' right. Column k gets Left = 52 * (total - k), so the first runner placed
                    ' sits at the far right.
                    vBmCount = 1

                    '出走馬の昇順で並べる( 10.1.31 Mod 取消データを前詰めを処理に新しい仕組みを追加)
                    For vLoopCnt1 = 1 To vSikakuBuff

                        ' Walks positions in order. A position with no runner holds 0, and the Is
                        ' Nothing check skips any entry whose name matches no control, without
                        ' using up a column.
                        If .pnlTateShutsubahyoSub.Controls("lblWakuban" & vWakuArray(vLoopCnt1 - 1).ToString) Is Nothing = False Then

                            '枠番
                            .pnlTateShutsubahyoSub.Controls("lblWakuban" & vWakuArray(vLoopCnt1 - 1).ToString).Left = (52 * (vSyussoTotal - vBmCount))

                            'ゼッケン               
                            .pnlTateShutsubahyoSub.Controls("lblUmaban" & vWakuArray(vLoopCnt1 - 1).ToString).Left = (52 * (vSyussoTotal - vBmCount))

                            .pnlTateShutsubahyoSub.Controls("pnlUmaban" & vWakuArray(vLoopCnt1 - 1).ToString).Left = (52 * (vSyussoTotal - vBmCount))

                            ' The count moves only when a column was placed, so skipped positions
                            ' leave no empty column between runners.
                            vBmCount = vBmCount + 1

                        End If

                    Next

                    '取消馬の並び替え

                    '同着
                    For vLoopCnt1 = 1 To vCnt_Doutyaku

                        ' The group lists are placed in this fixed order after the ranked runners:
                        ' dead heat, disqualified, excluded, stopped, then the last list.
                        If .pnlTateShutsubahyoSub.Controls("lblWakuban" & vDoutyakuArray(vLoopCnt1 - 1).ToString) Is Nothing = False Then

                            '枠番
                            .pnlTateShutsubahyoSub.Controls("lblWakuban" & vDoutyakuArray(vLoopCnt1 - 1).ToString).Left = (52 * (vSyussoTotal - vBmCount))

                            'ゼッケン               
                            .pnlTateShutsubahyoSub.Controls("lblUmaban" & vDoutyakuArray(vLoopCnt1 - 1).ToString).Left = (52 * (vSyussoTotal - vBmCount))

                            .pnlTateShutsubahyoSub.Controls("pnlUmaban" & vDoutyakuArray(vLoopCnt1 - 1).ToString).Left = (52 * (vSyussoTotal - vBmCount))

                            vBmCount = vBmCount + 1

                        End If

                    Next

                    '失格
                    For vLoopCnt1 = 1 To vCnt_Sikaku

                        ' IJyoCD "4" runners, in row order, take the next columns to the left.
                        If .pnlTateShutsubahyoSub.Controls("lblWakuban" & vSikakuArray(vLoopCnt1 - 1).ToString) Is Nothing = False Then

                            '枠番
                            .pnlTateShutsubahyoSub.Controls("lblWakuban" & vSikakuArray(vLoopCnt1 - 1).ToString).Left = (52 * (vSyussoTotal - vBmCount))

                            'ゼッケン               
                            .pnlTateShutsubahyoSub.Controls("lblUmaban" & vSikakuArray(vLoopCnt1 - 1).ToString).Left = (52 * (vSyussoTotal - vBmCount))

                            .pnlTateShutsubahyoSub.Controls("pnlUmaban" & vSikakuArray(vLoopCnt1 - 1).ToString).Left = (52 * (vSyussoTotal - vBmCount))

                            vBmCount = vBmCount + 1

                        End If

                    Next

                    '除外
                    For vLoopCnt1 = 1 To vCnt_Jyogai

                        ' IJyoCD "3" runners follow the disqualified group.
                        If .pnlTateShutsubahyoSub.Controls("lblWakuban" & vJyogaiArray(vLoopCnt1 - 1).ToString) Is Nothing = False Then

                            '枠番
                            .pnlTateShutsubahyoSub.Controls("lblWakuban" & vJyogaiArray(vLoopCnt1 - 1).ToString).Left = (52 * (vSyussoTotal - vBmCount))

                            'ゼッケン               
                            .pnlTateShutsubahyoSub.Controls("lblUmaban" & vJyogaiArray(vLoopCnt1 - 1).ToString).Left = (52 * (vSyussoTotal - vBmCount))

                            .pnlTateShutsubahyoSub.Controls("pnlUmaban" & vJyogaiArray(vLoopCnt1 - 1).ToString).Left = (52 * (vSyussoTotal - vBmCount))

                            vBmCount = vBmCount + 1

                        End If

                    Next

                    '中止
                    For vLoopCnt1 = 1 To vCnt_Tyusi

                        ' IJyoCD "2" runners follow the excluded group.
                        If .pnlTateShutsubahyoSub.Controls("lblWakuban" & vTyusiArray(vLoopCnt1 - 1).ToString) Is Nothing = False Then

                            '枠番
                            .pnlTateShutsubahyoSub.Controls("lblWakuban" & vTyusiArray(vLoopCnt1 - 1).ToString).Left = (52 * (vSyussoTotal - vBmCount))

                            'ゼッケン               
                            .pnlTateShutsubahyoSub.Controls("lblUmaban" & vTyusiArray(vLoopCnt1 - 1).ToString).Left = (52 * (vSyussoTotal - vBmCount))

                            .pnlTateShutsubahyoSub.Controls("pnlUmaban" & vTyusiArray(vLoopCnt1 - 1).ToString).Left = (52 * (vSyussoTotal - vBmCount))

                            vBmCount = vBmCount + 1

                        End If

                    Next

                    '取消
                    For vLoopCnt1 = 1 To vCnt_Torisuki

                        ' The last list holds rows without KettoNum, codes "", "0", "1" and any
                        ' unlisted code, in row order.
                        If .pnlTateShutsubahyoSub.Controls("lblWakuban" & vTorisukiArray(vLoopCnt1 - 1).ToString) Is Nothing = False Then

                            '枠番
                            .pnlTateShutsubahyoSub.Controls("lblWakuban" & vTorisukiArray(vLoopCnt1 - 1).ToString).Left = (52 * (vSyussoTotal - vBmCount))

                            'ゼッケン               
                            .pnlTateShutsubahyoSub.Controls("lblUmaban" & vTorisukiArray(vLoopCnt1 - 1).ToString).Left = (52 * (vSyussoTotal - vBmCount))

                            .pnlTateShutsubahyoSub.Controls("pnlUmaban" & vTorisukiArray(vLoopCnt1 - 1).ToString).Left = (52 * (vSyussoTotal - vBmCount))

                            vBmCount = vBmCount + 1

                        End If

                    Next

                    '残り1頭---残り16頭
                    For vLoopCnt1 = vBmCount To vSyussoTotal

                        ' The remaining columns are the cleared slots. Here the slot number is
                        ' both the name suffix and the column count. Example: 16 rows and a total
                        ' of 18 leave vBmCount at 17, so slots 17 and 18 go to Left 52 and 0.
                        If .pnlTateShutsubahyoSub.Controls("lblWakuban" & vLoopCnt1.ToString) Is Nothing = False Then

                            '枠番
                            .pnlTateShutsubahyoSub.Controls("lblWakuban" & vLoopCnt1.ToString).Left = (52 * (vSyussoTotal - vLoopCnt1))

                            'ゼッケン               
                            .pnlTateShutsubahyoSub.Controls("lblUmaban" & vLoopCnt1.ToString).Left = (52 * (vSyussoTotal - vLoopCnt1))

                            .pnlTateShutsubahyoSub.Controls("pnlUmaban" & vLoopCnt1.ToString).Left = (52 * (vSyussoTotal - vLoopCnt1))

                        End If

                    Next

                    ' Repaints the still-hidden main panel after all columns are moved.
                    .pnlTateShutsubahyoMain.Refresh()

                Else

                    '順位非表示


                    '枠番表示

                    For vLoopCnt1 = 0 To MMainDtlData.Rows.Count - 1

                        '競走馬名が未設定の場合
                        If GfnCStr(MMainDtlData.Rows(vLoopCnt1).Item("KettoNum").ToString.Trim) = "" Then

                            ' A row without KettoNum still uses up a slot number, so later runners
                            ' keep their row position. Its column is made again empty.
                            sbDeleteBacyuCtrlTate(vRecActive, .pnlTateShutsubahyoSub)
                            ' Unlike results mode, the slot is not listed anywhere; it simply
                            ' keeps its own slot position in the layout below.
                            sbMakeBacyuCtrlTate(vRecActive, .pnlTateShutsubahyoSub)
                            vRecActive = vRecActive + 1
                        Else

                            '競走馬名が設定されている場合

                            vImgData = New JVLink_Stluct.FUKU_IMG
                            '画像用インデックス設定
                            vFuku_ImgIndex.Initialize()
                            ' The silk lookup and placeholder fallback below run the same way as
                            ' in results mode.
                            vFuku_ImgIndex.Fukusyoku = CStr(MMainDtlData.Rows(vLoopCnt1).Item("Fukusyoku"))
                            vFuku_ImgIndex.SetIndex()

                            '画像データ取得(5778)
                            vRetCode = GfnDataSelect(objJvn, "FUKU_IMG", 0, vFuku_ImgIndex.stcIndexInfo, AmsDb.AmsDb.COMPPARE.EQ, AmsDb.AmsDb.READMODE.READ, vDatabuff, Nothing)


                            ' A non-zero code means no record; only not-found leads to the
                            ' "No_Image" retry.
                            If vRetCode <> 0 Then

                                If vRetCode = AmsDb.AmsDb.DB_KEY_NOTHING Then

                                    vFuku_ImgIndex.Initialize()
                                    vFuku_ImgIndex.Fukusyoku = "No_Image"
                                    vFuku_ImgIndex.SetIndex()

                                    '画像データ取得(5778)
                                    vRetCode = GfnDataSelect(objJvn, "FUKU_IMG", 0, vFuku_ImgIndex.stcIndexInfo, AmsDb.AmsDb.COMPPARE.EQ, AmsDb.AmsDb.READMODE.READ, vDatabuff, Nothing)


                                    If vRetCode <> 0 AndAlso
                                       vRetCode <> AmsDb.AmsDb.DB_KEY_NOTHING Then
                                        Call GsbOutputLogError("勝負服画像取得エラー" & vRetCode.ToString())
                                    End If
                                Else
                                    ' Other read errors are logged and the runner is shown without
                                    ' a silk image.
                                    Call GsbOutputLogError("勝負服画像取得エラー" & vRetCode.ToString())
                                End If
                            Else

                                '勝負服データをセット
                                vImgData.SetData(vDatabuff)

                                '-------------------------
                                '----勝負服データが空の場合----
                                '-------------------------
                                If vImgData.ImageData.Length = 0 Then

                                    ' A found record with empty image bytes also falls back to the
                                    ' placeholder.
                                    vFuku_ImgIndex.Initialize()
                                    vFuku_ImgIndex.Fukusyoku = "No_Image"
                                    vFuku_ImgIndex.SetIndex()

                                    '画像データ取得(5778)
                                    vRetCode = GfnDataSelect(objJvn, "FUKU_IMG", 0, vFuku_ImgIndex.stcIndexInfo, AmsDb.AmsDb.COMPPARE.EQ, AmsDb.AmsDb.READMODE.READ, vDatabuff, Nothing)


                                    If vRetCode <> 0 AndAlso
                                       vRetCode <> AmsDb.AmsDb.DB_KEY_NOTHING Then
                                        Call GsbOutputLogError("勝負服画像取得エラー" & vRetCode.ToString())
                                    End If
                                End If
                            End If


                            ' Loads the last bytes read, which after a fallback are the
                            ' placeholder's.
                            If vDatabuff Is Nothing = False AndAlso vDatabuff.Length > 1 Then


                                '勝負服データをセット
                                vImgData.SetData(vDatabuff)

                            End If

                            '枠番
                            .pnlTateShutsubahyoSub.Controls("lblWakuban" & vRecActive).Text = MMainDtlData.Rows(vLoopCnt1).Item("Wakuban")

                            '出馬表表示用の枠番色を設定
                            If MMainDtlData.Rows(vLoopCnt1).Item("Wakuban") <> "" Then

                                ' An empty frame number leaves the label colors unchanged.
                                Call SetWakubanColor(vRecActive, MMainDtlData.Rows(vLoopCnt1).Item("Wakuban"))

                            End If

                            '馬番
                            .pnlTateShutsubahyoSub.Controls("lblUmaban" & vRecActive).Text = MMainDtlData.Rows(vLoopCnt1).Item("Umaban")

                            '馬名と縦書き文字を逆順に変換する
                            .pnlTateShutsubahyoSub.Controls("pnlUmaban" & vRecActive).Controls("txtUmaMei" & vRecActive).Text = fnCnvTategaki(MMainDtlData.Rows(vLoopCnt1).Item("Bamei"))

                            '馬名テキスト書き換え
                            vUmaMeiBuff = .pnlTateShutsubahyoSub.Controls("pnlUmaban" & vRecActive).Controls("txtUmaMei" & vRecActive).Text
                            ' The horse name limit is 13 characters, cut to 12 plus an ellipsis,
                            ' with the raw Bamei as the tooltip.
                            If vUmaMeiBuff.Length > 13 Then
                                Dim toolTip1 As ToolTip = MtoolTipShutsubahyo
                                toolTip1.SetToolTip(.pnlTateShutsubahyoSub.Controls("pnlUmaban" & vRecActive).Controls("txtUmaMei" & vRecActive), MMainDtlData.Rows(vLoopCnt1).Item("Bamei"))
                                vUmaMeiBuff = vUmaMeiBuff.Substring(0, 12) & "…"
                                .pnlTateShutsubahyoSub.Controls("pnlUmaban" & vRecActive).Controls("txtUmaMei" & vRecActive).Text = vUmaMeiBuff
                            End If

                            '生年月日フィールドに 性 年齢 経路 を設定
                            .pnlTateShutsubahyoSub.Controls("pnlUmaban" & vRecActive).Controls("txtSeireishoku" & vRecActive).Text = JVData_CodeInf.GfnGetRyaku_Sex(CStr(MMainDtlData.Rows(vLoopCnt1).Item("SexCD")))
                            With .pnlTateShutsubahyoSub.Controls("pnlUmaban" & vRecActive).Controls("txtSeireishoku" & vRecActive)
                                ' The age part is left out when its numeric value is 0.
                                .Text += IIf(GfnCDec(MMainDtlData.Rows(vLoopCnt1).Item("Barei")).ToString = "0", "", GfnCDec(MMainDtlData.Rows(vLoopCnt1).Item("Barei")).ToString)
                            End With

                            With .pnlTateShutsubahyoSub.Controls("pnlUmaban" & vRecActive).Controls("txtSeireishoku" & vRecActive)
                                .Text += JVData_CodeInf.GfnGetName_Keiro(CStr(MMainDtlData.Rows(vLoopCnt1).Item("KeiroCD")))
                            End With

                            '父馬名()
                            .pnlTateShutsubahyoSub.Controls("pnlUmaban" & vRecActive).Controls("txtChichiMei" & vRecActive).Text = fnCnvTategaki(MMainDtlData.Rows(vLoopCnt1).Item("ChichiMei"))

                            '父馬名取得用バッファ作成
                            vUmaMeiBuff = .pnlTateShutsubahyoSub.Controls("pnlUmaban" & vRecActive).Controls("txtChichiMei" & vRecActive).Text

                            '父馬名('10.8.3 Mod 長いときの処理を追加) 
                            '馬名テキスト書き換え
                            If vUmaMeiBuff.Length > 11 Then
                                ' Sire names above 11 characters are cut to 10 plus "…"; the
                                ' tooltip keeps the full raw ChichiMei.
                                Dim toolTip1 As ToolTip = MtoolTipShutsubahyo

                                toolTip1.SetToolTip(.pnlTateShutsubahyoSub.Controls("pnlUmaban" & vRecActive).Controls("txtChichiMei" & vRecActive), MMainDtlData.Rows(vLoopCnt1).Item("ChichiMei"))

                                vUmaMeiBuff = vUmaMeiBuff.Substring(0, 10) & "…"
                                .pnlTateShutsubahyoSub.Controls("pnlUmaban" & vRecActive).Controls("txtChichiMei" & vRecActive).Text = vUmaMeiBuff
                            End If

                            '母馬名( '10.8.3 Mod 長いときの処理を追加) 
                            '母馬名()
                            .pnlTateShutsubahyoSub.Controls("pnlUmaban" & vRecActive).Controls("txtHahaMei" & vRecActive).Text = fnCnvTategaki(MMainDtlData.Rows(vLoopCnt1).Item("HahaMei"))

                            '母馬名取得用バッファ作成
                            vUmaMeiBuff = .pnlTateShutsubahyoSub.Controls("pnlUmaban" & vRecActive).Controls("txtHahaMei" & vRecActive).Text

                            '母馬名
                            '馬名テキスト書き換え
                            If vUmaMeiBuff.Length > 11 Then
                                ' Dam names follow the sire rule, limit 11, cut to 10.
                                Dim toolTip1 As ToolTip = MtoolTipShutsubahyo
                                toolTip1.SetToolTip(.pnlTateShutsubahyoSub.Controls("pnlUmaban" & vRecActive).Controls("txtHahaMei" & vRecActive), MMainDtlData.Rows(vLoopCnt1).Item("HahaMei"))
                                vUmaMeiBuff = vUmaMeiBuff.Substring(0, 10) & "…"
                                .pnlTateShutsubahyoSub.Controls("pnlUmaban" & vRecActive).Controls("txtHahaMei" & vRecActive).Text = vUmaMeiBuff
                            End If

                            '勝負服イメージ
                            If vImgData.ImageData Is Nothing = False AndAlso vImgData.ImageData.Length <> 0 Then

                                '勝負服データコンバート
                                Call GfnCovImagData(vImgData.ImageData, CType(.pnlTateShutsubahyoSub.Controls("pnlUmaban" & vRecActive).Controls("picUniform" & vRecActive), PictureBox).Image)

                            End If

                            'カーソル設定(ハイパーリンク設定)
                            Call GsbSetLinkCursor(.pnlTateShutsubahyoSub.Controls("pnlUmaban" & vRecActive), True)

                            'ブリンカー
                            If MMainDtlData.Rows(vLoopCnt1).Item("Blinker") = "1" Then

                                ' The blinker label shows only for the exact value "1".
                                .pnlTateShutsubahyoSub.Controls("pnlUmaban" & vRecActive).Controls("lblBlinker" & vRecActive).Visible = True

                            Else

                                .pnlTateShutsubahyoSub.Controls("pnlUmaban" & vRecActive).Controls("lblBlinker" & vRecActive).Visible = False

                            End If

                            ' The link cursor set just above is applied only in entry mode, so
                            ' results slots are not marked as links.
                            vRecActive = vRecActive + 1

                        End If

                    Next

                    '余っている場所をクリアにする
                    For vRecActive = vRecActive To 18

                        '-----------
                        '----枠番----
                        '-----------
                        .pnlTateShutsubahyoSub.Controls("lblWakuban" & vRecActive).Text = ""
                        ' Blanked slots lose the frame number color: system control background and
                        ' white text.
                        .pnlTateShutsubahyoSub.Controls("lblWakuban" & vRecActive).BackColor = System.Drawing.SystemColors.Control
                        .pnlTateShutsubahyoSub.Controls("lblWakuban" & vRecActive).ForeColor = Color.White

                        '---------------
                        '----ゼッケン----
                        '---------------
                        .pnlTateShutsubahyoSub.Controls("lblUmaban" & vRecActive).Text = ""

                        '-----------
                        '----馬名----
                        '-----------
                        .pnlTateShutsubahyoSub.Controls("pnlUmaban" & vRecActive).Controls("txtUmaMei" & vRecActive).Text = ""

                        '------------------
                        '----生年月日/齢----
                        '------------------
                        .pnlTateShutsubahyoSub.Controls("pnlUmaban" & vRecActive).Controls("txtSeireishoku" & vRecActive).Text = ""

                        '-----------
                        '----父馬名----
                        '-----------
                        .pnlTateShutsubahyoSub.Controls("pnlUmaban" & vRecActive).Controls("txtChichiMei" & vRecActive).Text = ""

                        '-----------
                        '----母馬名----
                        '-----------
                        .pnlTateShutsubahyoSub.Controls("pnlUmaban" & vRecActive).Controls("txtHahaMei" & vRecActive).Text = ""

                        '-------------
                        '----勝負服イメージ----
                        '-------------
                        CType(.pnlTateShutsubahyoSub.Controls("pnlUmaban" & vRecActive).Controls("picUniform" & vRecActive), PictureBox).Image = Nothing

                        ' Entry mode also hides the blinker label on blank slots; the results-mode
                        ' clearing loop leaves it as it was.
                        .pnlTateShutsubahyoSub.Controls("pnlUmaban" & vRecActive).Controls("lblBlinker" & vRecActive).Visible = False

                    Next

                    ' vRecActive is at least 19 here, so slots 1 to 18 are never deleted. Only
                    ' slots past the current rows, up to the column count of MdtShutsubahyo minus
                    ' one, lose their controls.
                    For vLoopCnt1 = vRecActive To MdtShutsubahyo.Columns.Count - 1

                        sbDeleteBacyuCtrlTate(vLoopCnt1, .pnlTateShutsubahyoSub)

                    Next

                    ' Entry mode takes the row count directly and raises it to 18, so fewer rows
                    ' still lay out 18 columns.
                    vSyussoTotal = MMainDtlData.Rows.Count

                    '出走リストの頭数が規定(18頭)に満たない場合
                    If vSyussoTotal < 18 Then

                        '残っている部分をクリアする
                        vSyussoTotal = 18

                    End If

                    '残す列数
                    vRemainingColumn = vSyussoTotal

                    '列の幅
                    If vSyussoTotal > 18 Then

                        ' The same 18-column cap as in results mode; wider tables scroll inside
                        ' the main panel.
                        vRemainingColumn = 18

                    End If

                    '列の幅
                    .pnlTateShutsubahyoMain.Width = (52 * vRemainingColumn)
                    ' The main panel's right edge sits on pnlUmabanHeader's left edge.
                    .pnlTateShutsubahyoMain.Left = .pnlUmabanHeader.Left - (52 * vRemainingColumn)

                    .pnlTateShutsubahyoSub.Width = (52 * vSyussoTotal)
                    ' Zero or negative, so the highest-numbered columns start off the left side
                    ' and the sub panel's right end stays visible.
                    .pnlTateShutsubahyoSub.Left = .pnlTateShutsubahyoMain.Width - (52 * vSyussoTotal)

                    ' Slot n goes to Left = 52 * (total - n), so slot 1 is rightmost. Example:
                    ' total 18 puts slot 1 at 884 and slot 18 at 0. Controls are looked up with no
                    ' Nothing check, so every slot from 1 to the total must have its controls.
                    For vLoopCnt1 = 1 To vSyussoTotal

                        '枠番
                        .pnlTateShutsubahyoSub.Controls("lblWakuban" & vLoopCnt1.ToString).Left = (52 * (vSyussoTotal - vLoopCnt1))

                        'ゼッケン               
                        .pnlTateShutsubahyoSub.Controls("lblUmaban" & vLoopCnt1.ToString).Left = (52 * (vSyussoTotal - vLoopCnt1))

                        .pnlTateShutsubahyoSub.Controls("pnlUmaban" & vLoopCnt1.ToString).Left = (52 * (vSyussoTotal - vLoopCnt1))

                    Next

                    ' Repaint before the Finally block makes the panel visible again.
                    .pnlTateShutsubahyoMain.Refresh()

                End If

                '***********************************
                '   スクロールボタンを見直す
                '***********************************
                Call sbCheckScrollBtn()

                ' Reached in both modes after the scroll buttons are rechecked with the new
                ' widths.
                Return True

            Catch ex As Exception
                ' The full exception text is logged, then the same exception goes back to the
                ' caller instead of a False result.
                Call GsbError(ex.ToString)
                Throw ex

            Finally

                ' Runs on success and on failure, so the panel hidden at the start is always shown
                ' again.
                vJyuniCnt = Nothing

                '出馬表領域表示
                .pnlTateShutsubahyoMain.Visible = True

            End Try

        End With

    End Function

#End Region

End Class
