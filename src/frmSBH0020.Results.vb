' Fills the results view of a vertical race card from the first row of MMainRaceData (lap and
' closing times, corner orders) and from the rows of MMainDtlData, one per runner. For each detail
' row it builds a column of controls in pnlTateShutsubahyoSub and a matching "UmaN" column in
' MdtKekka, reading the racing-silks picture from the FUKU_IMG table through GfnDataSelect. It
' then orders the columns right to left: finishing place first, then the IJyoCD groups. It pads
' the sheet to 18 columns and applies that order both to the panels and to the DisplayIndex of
' dgvTateKekka. MttKekka keeps the truncation tooltips between calls, and MdgvEditFlg stays raised
' while the grids are rebuilt.
Option Strict Off
Option Explicit On

Imports UmaJVData
Imports UmaJVData.JVData_Structure
Imports UmaJVData.JVData_IndexInf
Imports UmaJVData.CommonConst
Imports UmaJVData.JVLink_Stluct
Imports AmsDb
Imports AMSBase


Partial Public Class frmSBH0020
    Inherits frmUmaBase

    ''' <summary>
    ''' Shared tooltip for every label or name box whose text is cut short. It is created on the
    ''' first call and emptied on each later call, so tooltips from an earlier race do not remain.
    ''' </summary>
    Private MttKekka As ToolTip

    ''' <summary>
    ''' Returns True when the view is built. Any exception is logged through GsbError and thrown
    ''' again, so False is never returned. With VBackGroundMode True everything is still built, but
    ''' ChangeBottomPanel and the dgvTateKekka refresh are skipped.
    ''' </summary>
    Private Function fnSetShutsubahyoKekka(Optional ByVal VBackGroundMode As Boolean = False) As Boolean
        Dim strBamei As String = ""
        Dim _FukuImg_Data As FUKU_IMG = New FUKU_IMG()
        Dim _FukuImg_Index As FUKU_IMG_INDEX_0 = New FUKU_IMG_INDEX_0()
        Dim RetBuff() As Byte = Nothing
        Dim SetCnt As Integer
        Dim RetCd As Integer
        Dim accessor As AMSDatabase.AMSDatabase

        ' SetCnt is the 1-based column number. It is the suffix of every per-column control name
        ' and of the "Uma" data column name, so the two must stay in step.
        SetCnt = 1
        ' Opened on clsJvnDb for the silks lookups and disposed in the Finally block.
        accessor = New AMSDatabase.AMSDatabase(clsJvnDb)

        ' SyussoTotal grows with SetCnt for every column, padding included, so after the padding
        ' loop it equals SetCnt - 1.
        Dim SyussoTotal As Integer = 0
        Dim ShutsubaCnt As Integer = 0
        Dim SyutsubaCnt As Integer = 0
        ' MaxKakuteiJyuni is the highest slot used in SyutsubahyoHidden, which holds at index
        ' place - 1 the column number of the horse in that place.
        Dim MaxKakuteiJyuni As Integer = 0
        Dim SyutsubahyoHidden() As Integer = Nothing
        ' Each group array lists column numbers in the order their rows came in, and its Cnt is
        ' the count. The layout loops read the groups after the placed horses in the order 5, 4,
        ' 3, 2, then this last group.
        Dim TorisukiCnt As Integer = 0
        Dim TorisukiHidden() As Integer = Nothing
        Dim TyusiCnt As Integer = 0
        Dim TyusiHidden() As Integer = Nothing
        Dim JyogaiCnt As Integer = 0
        Dim JyogaiHidden() As Integer = Nothing
        Dim SikakuCnt As Integer = 0
        Dim SikakuHidden() As Integer = Nothing
        Dim DoutyakuCnt As Integer = 0
        Dim DoutyakuHidden() As Integer = Nothing
        Dim JyuniList As ArrayList = New ArrayList()
        ' yy is indexed by place minus 1 and records how far a tie at that place has spread. It
        ' has Rows.Count + 1 elements because New Integer(n) gives bounds 0 to n.
        Dim yy() As Integer = New Integer(MMainDtlData.Rows.Count) {}
        ' MaxJyuni ends as the column number of the horse placed "01". That column's first cell is
        ' selected at the end, or column 1 when no such row was met.
        Dim MaxJyuni As Integer = 0

        Try
            ' Stays True while the tables are rebuilt, and is set back to False on every exit.
            MdgvEditFlg = True

            ' Created once in the form's components container; later calls only clear it.
            If MttKekka Is Nothing Then
                MttKekka = New ToolTip(Me.components)
            Else
                MttKekka.RemoveAll()
            End If

            ''初期化
            MdtHedKekka.Rows.Clear()

            ' MdtHedKekka holds only the "Hed" column, so removing index 0 empties it before the
            ' column is added again.
            If MdtHedKekka.Columns.Count > 0 Then MdtHedKekka.Columns.RemoveAt(0)
            MdtKekka.Rows.Clear()

            If MdtKekka.Columns.Count > 0 Then
                ' The loop bound is read once before the loop, so removing index 0 that many times
                ' takes out every column.
                For i As Integer = 0 To MdtKekka.Columns.Count - 1
                    MdtKekka.Columns.RemoveAt(0)
                Next
            End If

            MdtHedKekka.Columns.Add("Hed")

            ' Both tables get 12 rows whose indexes match the header labels set below: row 0 for
            ' popularity/place, row 1 for jockey, and so on.
            For i As Integer = 0 To 11
                MdtHedKekka.Rows.Add()
                MdtKekka.Rows.Add()
            Next

            ' Rows 7 to 11 are filled for each horse but removed again after layout, so the grids
            ' show rows 0 to 6.
            MdtHedKekka.Rows(0).Item("Hed") = "人/着"
            MdtHedKekka.Rows(1).Item("Hed") = "騎手"
            MdtHedKekka.Rows(2).Item("Hed") = "調教師"
            MdtHedKekka.Rows(3).Item("Hed") = "着差"
            MdtHedKekka.Rows(4).Item("Hed") = "タイム"
            MdtHedKekka.Rows(5).Item("Hed") = "上りﾀｲﾑ"
            MdtHedKekka.Rows(6).Item("Hed") = "脚質"
            MdtHedKekka.Rows(7).Item("Hed") = "斤量"
            MdtHedKekka.Rows(8).Item("Hed") = "馬体重"
            MdtHedKekka.Rows(9).Item("Hed") = "所属"
            MdtHedKekka.Rows(10).Item("Hed") = "馬主"
            MdtHedKekka.Rows(11).Item("Hed") = "オッズ"

            lblHalonTime.Text = CStr(MMainRaceData.Rows(0).Item("LapTime"))
            ' The lap header label follows whether LapTime gave any text.
            If lblHalonTime.Text = "" Then
                lblHalonHed.Visible = False
            Else
                lblHalonHed.Visible = True
            End If
            ' With HaronTimeS "A" and HaronTimeL "B" the label reads "A ／ B". With HaronTimeS
            ' empty the separator is left out and only HaronTimeL is shown.
            lblAgariTime.Text = CStr(MMainRaceData.Rows(0).Item("HaronTimeS"))
            If lblAgariTime.Text <> "" Then lblAgariTime.Text &= " ／ "
            lblAgariTime.Text += MMainRaceData.Rows(0).Item("HaronTimeL")
            If lblAgariTime.Text = "" Then
                lblAgariHed.Visible = False
            Else
                lblAgariHed.Visible = True
            End If

            ' The shared time header hides only when both time lines are empty.
            If lblHalonTime.Text = "" AndAlso lblAgariTime.Text = "" Then
                lblTimeHeader.Visible = False
            Else
                lblTimeHeader.Visible = True
            End If

            ''展開報告
            lbl1crnrHed.Text = CStr(IIf(MMainRaceData.Rows(0).Item("Corner1") = "0", "", MMainRaceData.Rows(0).Item("Corner1") & "コーナー"))
            ' Syukaisu1 is compared as a string, so "2" adds "(2周目)" while "", "0" or "1" adds
            ' nothing. A Corner1 of "0" leaves the corner text empty.
            lbl1crnrHed.Text &= IIf(MMainRaceData.Rows(0).Item("Syukaisu1") <= "1", "", "(" & MMainRaceData.Rows(0).Item("Syukaisu1") & "周目)")
            ' A corner order text longer than 54, as measured by GfnLenB, is cut with GfnLeftB to
            ' that length plus "…", and the whole text goes into the tooltip.
            Dim iLen As Integer = 27 * 2
            ' An empty corner 1 header also hides lblCrnrHeader and lblSetsumei. Corners 2 to 4
            ' only hide their own header and order pair.
            If lbl1crnrHed.Text = "" Then
                lbl1crnrHed.Visible = False
                lbl1crnrJuni.Visible = False
                lblCrnrHeader.Visible = False
                lblSetsumei.Visible = False
            Else
                lbl1crnrHed.Visible = True
                lbl1crnrJuni.Visible = True

                lbl1crnrJuni.Text = MMainRaceData.Rows(0).Item("Jyuni1")
                If (GfnLenB(lbl1crnrJuni.Text) > iLen) Then
                    Dim tt1 As ToolTip = MttKekka
                    tt1.SetToolTip(lbl1crnrJuni, lbl1crnrJuni.Text)
                    lbl1crnrJuni.Text = GfnLeftB(lbl1crnrJuni.Text, iLen) & "…"
                End If

            End If
            ' Corners 2 to 4 repeat the corner 1 steps with their own fields and labels, sharing
            ' the same 54 limit.
            lbl2crnrHed.Text = CStr(IIf(MMainRaceData.Rows(0).Item("Corner2") = "0", "", MMainRaceData.Rows(0).Item("Corner2") & "コーナー"))
            lbl2crnrHed.Text &= IIf(MMainRaceData.Rows(0).Item("Syukaisu2") <= "1", "", "(" & MMainRaceData.Rows(0).Item("Syukaisu2") & "周目)")
            If lbl2crnrHed.Text = "" Then
                lbl2crnrHed.Visible = False
                lbl2crnrJuni.Visible = False
            Else
                lbl2crnrHed.Visible = True
                lbl2crnrJuni.Visible = True

                lbl2crnrJuni.Text = MMainRaceData.Rows(0).Item("Jyuni2")
                If (GfnLenB(lbl2crnrJuni.Text) > iLen) Then
                    Dim tt2 As ToolTip = MttKekka
                    tt2.SetToolTip(lbl2crnrJuni, lbl2crnrJuni.Text)
                    lbl2crnrJuni.Text = GfnLeftB(lbl2crnrJuni.Text, iLen) & "…"
                End If

            End If
            lbl3crnrHed.Text = CStr(IIf(MMainRaceData.Rows(0).Item("Corner3") = "0", "", MMainRaceData.Rows(0).Item("Corner3") & "コーナー"))
            lbl3crnrHed.Text &= IIf(MMainRaceData.Rows(0).Item("Syukaisu3") <= "1", "", "(" & MMainRaceData.Rows(0).Item("Syukaisu3") & "周目)")
            If lbl3crnrHed.Text = "" Then
                lbl3crnrHed.Visible = False
                lbl3crnrJuni.Visible = False
            Else
                lbl3crnrHed.Visible = True
                lbl3crnrJuni.Visible = True

                lbl3crnrJuni.Text = MMainRaceData.Rows(0).Item("Jyuni3")
                If (GfnLenB(lbl3crnrJuni.Text) > iLen) Then
                    Dim tt3 As ToolTip = MttKekka
                    tt3.SetToolTip(lbl3crnrJuni, lbl3crnrJuni.Text)
                    lbl3crnrJuni.Text = GfnLeftB(lbl3crnrJuni.Text, iLen) & "…"
                End If

            End If

            lbl4crnrHed.Text = CStr(IIf(MMainRaceData.Rows(0).Item("Corner4") = "0", "", MMainRaceData.Rows(0).Item("Corner4") & "コーナー"))
            lbl4crnrHed.Text &= IIf(MMainRaceData.Rows(0).Item("Syukaisu4") <= "1", "", "(" & MMainRaceData.Rows(0).Item("Syukaisu4") & "周目)")
            If lbl4crnrHed.Text = "" Then
                lbl4crnrHed.Visible = False
                lbl4crnrJuni.Visible = False
            Else
                lbl4crnrHed.Visible = True
                lbl4crnrJuni.Visible = True

                lbl4crnrJuni.Text = MMainRaceData.Rows(0).Item("Jyuni4")
                If (GfnLenB(lbl4crnrJuni.Text) > iLen) Then
                    Dim tt4 As ToolTip = MttKekka
                    tt4.SetToolTip(lbl4crnrJuni, lbl4crnrJuni.Text)
                    lbl4crnrJuni.Text = GfnLeftB(lbl4crnrJuni.Text, iLen) & "…"
                End If

            End If

            ' Each detail row becomes column SetCnt, in row order. The place and IJyoCD read here
            ' decide only where that column is shown later.
            For i As Integer = 0 To MMainDtlData.Rows.Count - 1

                If (GfnCStr(MMainDtlData.Rows.Item(i).Item("KettoNum").ToString.Trim)) = "" Then
                    ' A row with an empty KettoNum still takes a column number and a column, made
                    ' again empty. It gets no data and joins the last ordering group.
                    ReDim Preserve TorisukiHidden(TorisukiCnt)
                    TorisukiHidden(TorisukiCnt) = GfnCStr(SetCnt)
                    TorisukiCnt += 1
                    ' Deletes and then builds the controls of this column, so the column gets
                    ' newly built controls that nothing below fills.
                    Call sbDeleteBacyuCtrlTate(SetCnt, pnlTateShutsubahyoSub)
                    Call sbMakeBacyuCtrlTate(SetCnt, pnlTateShutsubahyoSub)

                    MdtKekka.Columns.Add("Uma" & SetCnt.ToString)
                    ' Each new column is moved to ordinal 0, so MdtKekka ends in reverse column
                    ' order. The ordinals are set again from the panel positions before binding.
                    MdtKekka.Columns("Uma" & SetCnt.ToString).SetOrdinal(0)

                    SyussoTotal = SyussoTotal + 1
                    SetCnt = SetCnt + 1

                Else
                    ' A new FUKU_IMG per row keeps an earlier horse's picture out of this column.
                    ' The index object is reused and reset with Initialize.
                    _FukuImg_Data = New FUKU_IMG()
                    _FukuImg_Index.Initialize()
                    _FukuImg_Index.Fukusyoku = CStr(MMainDtlData.Rows.Item(i).Item("Fukusyoku"))
                    ' SetIndex runs after Fukusyoku is set and before stcIndexInfo is passed to
                    ' the exact-match read.
                    _FukuImg_Index.SetIndex()

                    '' 関数呼び出し
                    RetCd = GfnDataSelect(accessor, "FUKU_IMG", 0, _FukuImg_Index.stcIndexInfo, AmsDb.AmsDb.COMPPARE.COMP_EQ, AmsDb.AmsDb.READMODE.READ_NORMAL, RetBuff, Nothing)

                    ' When no record has this key, the "No_Image" record is read instead. Any
                    ' other failing code is logged, and no fallback is read.
                    If RetCd <> 0 Then
                        If RetCd = AmsDb.AmsDb.DB_KEY_NOTHING Then
                            _FukuImg_Index.Initialize()
                            _FukuImg_Index.Fukusyoku = "No_Image"
                            _FukuImg_Index.SetIndex()
                            '' 関数呼び出し
                            RetCd = GfnDataSelect(accessor, "FUKU_IMG", 0, _FukuImg_Index.stcIndexInfo, AmsDb.AmsDb.COMPPARE.COMP_EQ, AmsDb.AmsDb.READMODE.READ_NORMAL, RetBuff, Nothing)
                            ' Codes 0 and 16 from the fallback read pass without a log entry; any
                            ' other code is logged with the code appended.
                            Select Case RetCd
                                Case 0, 16
                                Case Else
                                    Cmn.GsbOutputLogError("勝負服画像取得エラー" & RetCd.ToString)
                            End Select
                        ElseIf RetCd <> AmsDb.AmsDb.DB_KEY_NOTHING Then
                            Cmn.GsbOutputLogError("勝負服画像取得エラー" & RetCd.ToString)
                        End If
                    Else
                        _FukuImg_Data.SetData(RetBuff)
                        ' A record that is found but holds an empty image also falls back to the
                        ' "No_Image" record.
                        If _FukuImg_Data.ImageData.Length = 0 Then
                            _FukuImg_Index.Initialize()
                            _FukuImg_Index.Fukusyoku = "No_Image"
                            _FukuImg_Index.SetIndex()
                            '' 関数呼び出し
                            RetCd = GfnDataSelect(accessor, "FUKU_IMG", 0, _FukuImg_Index.stcIndexInfo, AmsDb.AmsDb.COMPPARE.COMP_EQ, AmsDb.AmsDb.READMODE.READ_NORMAL, RetBuff, Nothing)
                            Select Case RetCd
                                Case 0, 16
                                Case Else
                                    Cmn.GsbOutputLogError("勝負服画像取得エラー" & RetCd.ToString)
                            End Select
                        End If
                    End If

                    ' Parses whatever RetBuff holds after the reads, so a fallback picture
                    ' replaces an empty or missing one. A buffer of one byte or less is ignored.
                    If RetBuff IsNot Nothing AndAlso RetBuff.Length > 1 Then
                        _FukuImg_Data.SetData(RetBuff)
                    End If

                    ' GfnCInt of KakuteiJyuni gives the place. A value of 0 means the horse has no
                    ' place and goes into an IJyoCD group.
                    SyutsubaCnt = GfnCInt(MMainDtlData.Rows.Item(i).Item("KakuteiJyuni"))

                    If SyutsubaCnt <> 0 Then
                        ' JyuniList holds each place already taken, so a repeat can be detected as
                        ' a tie.
                        If JyuniList.Contains(SyutsubaCnt) = True Then
                            ' Tied horses take the next free slots. With two horses placed 3, the
                            ' first takes slot 3. The second finds 3 in JyuniList with yy(2) = 0,
                            ' so it moves to 4 and yy(2) becomes 4 - 3 + 1 = 2. A third horse at 3
                            ' adds yy(2) = 2, moves to 5, and yy(2) becomes 3.
                            SyutsubaCnt += IIf(GfnCDec(yy(SyutsubaCnt - 1)) = 0, 1, GfnCDec(yy(SyutsubaCnt - 1)))
                            yy(MMainDtlData.Rows.Item(i).Item("KakuteiJyuni") - 1) = SyutsubaCnt - MMainDtlData.Rows.Item(i).Item("KakuteiJyuni") + 1
                        Else
                            JyuniList.Add(SyutsubaCnt)
                        End If

                        ' The slot array only grows, up to the highest slot seen. Places that no
                        ' horse took leave 0 in their slots.
                        If MaxKakuteiJyuni < SyutsubaCnt Then
                            ReDim Preserve SyutsubahyoHidden(SyutsubaCnt - 1)
                            MaxKakuteiJyuni = SyutsubaCnt
                        End If
                        ' The column number passes through GfnCStr into an Integer array, and
                        ' Option Strict Off converts it back to a number.
                        SyutsubahyoHidden(SyutsubaCnt - 1) = GfnCStr(SetCnt)
                    Else
                        ' Horses without a place are grouped by IJyoCD so each group can be laid
                        ' out after the placed horses in a fixed order. Codes not listed here join
                        ' the last group, with "", "0" and "1".
                        Select Case MMainDtlData.Rows.Item(i).Item("IJyoCD")
                            Case "", "0", "1"
                                ReDim Preserve TorisukiHidden(TorisukiCnt)
                                TorisukiHidden(TorisukiCnt) = GfnCStr(SetCnt)
                                TorisukiCnt += 1

                            Case "2"
                                ReDim Preserve TyusiHidden(TyusiCnt)
                                TyusiHidden(TyusiCnt) = GfnCStr(SetCnt)
                                TyusiCnt = TyusiCnt + 1

                            Case "3"
                                ReDim Preserve JyogaiHidden(JyogaiCnt)
                                JyogaiHidden(JyogaiCnt) = GfnCStr(SetCnt)
                                JyogaiCnt = JyogaiCnt + 1

                            Case "4"
                                ReDim Preserve SikakuHidden(SikakuCnt)
                                SikakuHidden(SikakuCnt) = GfnCStr(SetCnt)
                                SikakuCnt = SikakuCnt + 1

                            Case "5"
                                ReDim Preserve DoutyakuHidden(DoutyakuCnt)
                                DoutyakuHidden(DoutyakuCnt) = GfnCStr(SetCnt)
                                DoutyakuCnt = DoutyakuCnt + 1

                            Case Else
                                ReDim Preserve TorisukiHidden(TorisukiCnt)
                                TorisukiHidden(TorisukiCnt) = GfnCStr(SetCnt)
                                TorisukiCnt += 1

                        End Select
                    End If

                    ' Builds the controls of column SetCnt. The lookups below find them by name,
                    ' with SetCnt as the suffix.
                    Call sbMakeBacyuCtrlTate(SetCnt, pnlTateShutsubahyoSub)

                    MdtKekka.Columns.Add("Uma" & SetCnt.ToString)
                    MdtKekka.Columns("Uma" & SetCnt.ToString).SetOrdinal(0)


                    ''馬体制御
                    pnlTateShutsubahyoSub.Controls("lblWakuban" & SetCnt.ToString).Text = CStr(MMainDtlData.Rows.Item(i).Item("Wakuban"))
                    ' The frame color is set only when Wakuban has text.
                    If MMainDtlData.Rows.Item(i).Item("Wakuban") <> "" Then
                        Call SetWakubanColor(SetCnt, MMainDtlData.Rows.Item(i).Item("Wakuban"))
                    End If

                    pnlTateShutsubahyoSub.Controls("lblUmaban" & SetCnt.ToString).Text = CStr(MMainDtlData.Rows.Item(i).Item("Umaban"))

                    ' The name text comes from fnCnvTategaki. The length limits below apply to its
                    ' result, while the tooltip shows the unconverted Bamei.
                    pnlTateShutsubahyoSub.Controls("pnlUmaban" & SetCnt.ToString).Controls("txtUmaMei" & SetCnt.ToString).Text = fnCnvTategaki(CStr(MMainDtlData.Rows.Item(i).Item("Bamei")))

                    strBamei = pnlTateShutsubahyoSub.Controls("pnlUmaban" & SetCnt.ToString).Controls("txtUmaMei" & SetCnt.ToString).Text

                    ' A converted name of 15 characters keeps its first 12 plus "…", 13 in all.
                    ' Names of 13 characters or fewer stay whole.
                    If strBamei.Length > 13 Then
                        Dim ttUmaMei As ToolTip = MttKekka
                        ttUmaMei.SetToolTip(pnlTateShutsubahyoSub.Controls("pnlUmaban" & SetCnt.ToString).Controls("txtUmaMei" & SetCnt.ToString), CStr(MMainDtlData.Rows.Item(i).Item("Bamei")))
                        strBamei = strBamei.Substring(0, 12) & "…"

                        pnlTateShutsubahyoSub.Controls("pnlUmaban" & SetCnt.ToString).Controls("txtUmaMei" & SetCnt.ToString).Text = strBamei
                    End If


                    ' The sex abbreviation, then the age unless GfnCDec gives 0, then the coat
                    ' color name, all joined with no separator.
                    pnlTateShutsubahyoSub.Controls("pnlUmaban" & SetCnt.ToString).Controls("txtSeireishoku" & SetCnt.ToString).Text = JVData_CodeInf.GfnGetRyaku_Sex(CStr(MMainDtlData.Rows.Item(i).Item("SexCD")))
                    pnlTateShutsubahyoSub.Controls("pnlUmaban" & SetCnt.ToString).Controls("txtSeireishoku" & SetCnt.ToString).Text += IIf(GfnCDec(MMainDtlData.Rows.Item(i).Item("Barei")).ToString = "0", "", GfnCDec(MMainDtlData.Rows.Item(i).Item("Barei")).ToString)
                    pnlTateShutsubahyoSub.Controls("pnlUmaban" & SetCnt.ToString).Controls("txtSeireishoku" & SetCnt.ToString).Text += JVData_CodeInf.GfnGetName_Keiro(CStr(MMainDtlData.Rows.Item(i).Item("KeiroCD")))

                    pnlTateShutsubahyoSub.Controls("pnlUmaban" & SetCnt.ToString).Controls("txtChichiMei" & SetCnt.ToString).Text = fnCnvTategaki(CStr(MMainDtlData.Rows.Item(i).Item("ChichiMei")))
                    strBamei = pnlTateShutsubahyoSub.Controls("pnlUmaban" & SetCnt.ToString).Controls("txtChichiMei" & SetCnt.ToString).Text

                    ' Sire and dam names use a tighter limit: more than 11 characters keeps the
                    ' first 10 plus "…".
                    If strBamei.Length > 11 Then
                        Dim ttUmaMei As ToolTip = MttKekka
                        ttUmaMei.SetToolTip(pnlTateShutsubahyoSub.Controls("pnlUmaban" & SetCnt.ToString).Controls("txtChichiMei" & SetCnt.ToString), CStr(MMainDtlData.Rows.Item(i).Item("ChichiMei")))
                        strBamei = strBamei.Substring(0, 10) & "…"

                        pnlTateShutsubahyoSub.Controls("pnlUmaban" & SetCnt.ToString).Controls("txtChichiMei" & SetCnt.ToString).Text = strBamei
                    End If

                    pnlTateShutsubahyoSub.Controls("pnlUmaban" & SetCnt.ToString).Controls("txtHahaMei" & SetCnt.ToString).Text = fnCnvTategaki(CStr(MMainDtlData.Rows.Item(i).Item("HahaMei")))
                    strBamei = pnlTateShutsubahyoSub.Controls("pnlUmaban" & SetCnt.ToString).Controls("txtHahaMei" & SetCnt.ToString).Text

                    If strBamei.Length > 11 Then
                        Dim ttUmaMei As ToolTip = MttKekka
                        ttUmaMei.SetToolTip(pnlTateShutsubahyoSub.Controls("pnlUmaban" & SetCnt.ToString).Controls("txtHahaMei" & SetCnt.ToString), CStr(MMainDtlData.Rows.Item(i).Item("HahaMei")))
                        strBamei = strBamei.Substring(0, 10) & "…"

                        pnlTateShutsubahyoSub.Controls("pnlUmaban" & SetCnt.ToString).Controls("txtHahaMei" & SetCnt.ToString).Text = strBamei
                    End If

                    ' Only the exact value "1" shows the blinker label.
                    If MMainDtlData.Rows.Item(i).Item("Blinker") = "1" Then
                        pnlTateShutsubahyoSub.Controls("pnlUmaban" & SetCnt.ToString).Controls("lblBlinker" & SetCnt.ToString).Visible = True
                    Else
                        pnlTateShutsubahyoSub.Controls("pnlUmaban" & SetCnt.ToString).Controls("lblBlinker" & SetCnt.ToString).Visible = False
                    End If

                    ''PictureBoxに直に動的変換したバイナリテータを張り付ける
                    If _FukuImg_Data.ImageData IsNot Nothing AndAlso _FukuImg_Data.ImageData.Length <> 0 Then

                        ' Only non-empty image data is converted into the PictureBox's Image.
                        Call GfnCovImagData(_FukuImg_Data.ImageData, CType(pnlTateShutsubahyoSub.Controls("pnlUmaban" & SetCnt.ToString).Controls("picUniform" & SetCnt.ToString), PictureBox).Image)
                    End If

                    '馬名パネルにカーソルを設定
                    Call GsbSetLinkCursor(pnlTateShutsubahyoSub.Controls("pnlUmaban" & SetCnt.ToString), True)

                    ' In row 0, a horse with no place shows the name GfnGetRyaku2Name_IJyo gives
                    ' for its IJyoCD. A placed horse shows popularity and place, each padded to
                    ' two characters.
                    If GfnCDec(MMainDtlData.Rows.Item(i).Item("KakuteiJyuni")) = 0 Then
                        MdtKekka.Rows.Item(0).Item("Uma" & SetCnt.ToString) = JVData_CodeInf.GfnGetRyaku2Name_IJyo(CStr(MMainDtlData.Rows.Item(i).Item("IJyoCD")))
                    Else
                        If MMainDtlData.Rows.Item(i).Item("Ninki") = "" Then
                            MdtKekka.Rows.Item(0).Item("Uma" & SetCnt.ToString) = "  /"
                        Else
                            ' Ninki "03" and place "01" give " 3/ 1". An empty Ninki gives "  /"
                            ' before the place.
                            MdtKekka.Rows.Item(0).Item("Uma" & SetCnt.ToString) = (GfnCDec(MMainDtlData.Rows.Item(i).Item("Ninki")).ToString.PadLeft(2)) & "/"
                        End If

                        If MMainDtlData.Rows.Item(i).Item("KakuteiJyuni") = "" Then
                            MdtKekka.Rows.Item(0).Item("Uma" & SetCnt.ToString) &= "  "
                        Else
                            MdtKekka.Rows.Item(0).Item("Uma" & SetCnt.ToString) &= (GfnCDec(MMainDtlData.Rows.Item(i).Item("KakuteiJyuni")).ToString.PadLeft(2))
                        End If

                        ' Only the exact string "01" marks the column to select at the end.
                        If MMainDtlData.Rows.Item(i).Item("KakuteiJyuni") = "01" Then
                            MaxJyuni = SetCnt
                        End If
                    End If

                    ' Row 1 is the apprentice mark from MinaraiCD followed by the jockey's short
                    ' name, or the full name when the short name is empty. Row 2 does the same for
                    ' the trainer.
                    MdtKekka.Rows.Item(1).Item("Uma" & SetCnt.ToString) = JVData_CodeInf.GfnGetRyakuName_Minarai(CStr(MMainDtlData.Rows.Item(i).Item("MinaraiCD"))) & IIf(MMainDtlData.Rows.Item(i).Item("KisyuRyakusyo") = "", MMainDtlData.Rows.Item(i).Item("KisyuName"), MMainDtlData.Rows.Item(i).Item("KisyuRyakusyo"))
                    MdtKekka.Rows.Item(2).Item("Uma" & SetCnt.ToString) = IIf(MMainDtlData.Rows.Item(i).Item("ChokyosiRyakusyo") = "", MMainDtlData.Rows.Item(i).Item("ChokyosiName"), MMainDtlData.Rows.Item(i).Item("ChokyosiRyakusyo"))

                    ' IJyoCD 7 or 5 replaces the margin with the arrival order. NyusenJyuni "03"
                    ' gives "3位入線", and 0 gives just "入線".
                    If MMainDtlData.Rows.Item(i).Item("IJyoCD") = "7" OrElse MMainDtlData.Rows.Item(i).Item("IJyoCD") = "5" Then
                        MdtKekka.Rows.Item(3).Item("Uma" & SetCnt.ToString) = IIf(GfnCDec(MMainDtlData.Rows.Item(i).Item("NyusenJyuni")) = 0, "", GfnCDec(MMainDtlData.Rows.Item(i).Item("NyusenJyuni")) & "位") & "入線"

                    ElseIf GfnCDec(MMainDtlData.Rows.Item(i).Item("KakuteiJyuni")) = 0 Then
                        MdtKekka.Rows.Item(3).Item("Uma" & SetCnt.ToString) = ""
                    Else
                        MdtKekka.Rows.Item(3).Item("Uma" & SetCnt.ToString) = ""
                        ' Margin parts from ChakusaCDPP, ChakusaCDP and ChakusaCD are named and
                        ' joined with " + ", and a part of three spaces is skipped. With only the
                        ' last two set, the cell reads the ChakusaCDP name, " + ", then the
                        ' ChakusaCD name.
                        If GfnCStr(MMainDtlData.Rows.Item(i).Item("ChakusaCDPP")) <> "   " Then
                            MdtKekka.Rows.Item(3).Item("Uma" & SetCnt.ToString) &= JVData_CodeInf.GfnGetName_Chakusa(CStr(MMainDtlData.Rows.Item(i).Item("ChakusaCDPP")))
                        End If
                        If GfnCStr(MMainDtlData.Rows.Item(i).Item("ChakusaCDP")) <> "   " Then
                            If MdtKekka.Rows.Item(3).Item("Uma" & SetCnt.ToString) <> "" Then
                                MdtKekka.Rows.Item(3).Item("Uma" & SetCnt.ToString) &= " + "
                            End If
                            MdtKekka.Rows.Item(3).Item("Uma" & SetCnt.ToString) &= JVData_CodeInf.GfnGetName_Chakusa(CStr(MMainDtlData.Rows.Item(i).Item("ChakusaCDP")))
                        End If
                        If GfnCStr(MMainDtlData.Rows.Item(i).Item("ChakusaCD")) <> "   " Then
                            If MdtKekka.Rows.Item(3).Item("Uma" & SetCnt.ToString) <> "" Then
                                MdtKekka.Rows.Item(3).Item("Uma" & SetCnt.ToString) &= " + "
                            End If
                            MdtKekka.Rows.Item(3).Item("Uma" & SetCnt.ToString) &= JVData_CodeInf.GfnGetName_Chakusa(CStr(MMainDtlData.Rows.Item(i).Item("ChakusaCD")))
                        End If
                    End If

                    ' Time "1345" becomes "134.5" after Insert(3, "."), then "1:34.5" after
                    ' Insert(1, ":"). The cell stays empty for a horse with no place or a zero
                    ' time.
                    If (GfnCDec(MMainDtlData.Rows.Item(i).Item("KakuteiJyuni")) = 0) OrElse (GfnCDec(MMainDtlData.Rows.Item(i).Item("Time")) = 0) Then
                        MdtKekka.Rows.Item(4).Item("Uma" & SetCnt.ToString) = ""
                    Else
                        MdtKekka.Rows.Item(4).Item("Uma" & SetCnt.ToString) = MMainDtlData.Rows.Item(i).Item("Time").Insert(3, ".").Insert(1, ":")
                    End If

                    ' HaronTimeL3 "345" becomes "34.5" after Insert(2, "."), under the same
                    ' empty-cell rule.
                    If (GfnCDec(MMainDtlData.Rows.Item(i).Item("KakuteiJyuni")) = 0) OrElse (GfnCDec(MMainDtlData.Rows.Item(i).Item("HaronTimeL3")) = 0) Then
                        MdtKekka.Rows.Item(5).Item("Uma" & SetCnt.ToString) = ""
                    Else
                        MdtKekka.Rows.Item(5).Item("Uma" & SetCnt.ToString) = MMainDtlData.Rows.Item(i).Item("HaronTimeL3").Insert(2, ".")
                    End If

                    If GfnCDec(MMainDtlData.Rows.Item(i).Item("KakuteiJyuni")) = 0 Then
                        MdtKekka.Rows.Item(6).Item("Uma" & SetCnt.ToString) = ""
                    Else
                        MdtKekka.Rows.Item(6).Item("Uma" & SetCnt.ToString) = JVData_CodeInf.GfnGetName1_KyakushitsuKbn(CStr(MMainDtlData.Rows.Item(i).Item("KyakusituKubun")))
                    End If

                    If GfnCDec(MMainDtlData.Rows.Item(i).Item("KakuteiJyuni")) = 0 Then
                        MdtKekka.Rows.Item(7).Item("Uma" & SetCnt.ToString) = ""
                    Else
                        If MMainDtlData.Rows.Item(i).Item("Futan") = "" Then
                            MdtKekka.Rows.Item(7).Item("Uma" & SetCnt.ToString) = ""
                        Else
                            ' Futan is in tenths: "550" / 10 = 55, formatted as "55.0".
                            MdtKekka.Rows.Item(7).Item("Uma" & SetCnt.ToString) = Format((MMainDtlData.Rows.Item(i).Item("Futan") / 10), "#,##0.0")
                        End If
                    End If

                    ' For body weight, a blank value stays empty and "000" and "999" show fixed
                    ' words. A ZogenSa of "999" or blank adds a fixed note in brackets after the
                    ' weight; otherwise the change is shown.
                    If MMainDtlData.Rows.Item(i).Item("BaTaijyu").ToString.Trim = "" Then
                        MdtKekka.Rows.Item(8).Item("Uma" & SetCnt.ToString) = ""
                    ElseIf MMainDtlData.Rows.Item(i).Item("BaTaijyu") = "000" Then
                        MdtKekka.Rows.Item(8).Item("Uma" & SetCnt.ToString) = "出走取消"
                    ElseIf MMainDtlData.Rows.Item(i).Item("BaTaijyu") = "999" Then
                        MdtKekka.Rows.Item(8).Item("Uma" & SetCnt.ToString) = "計量不能"
                    ElseIf MMainDtlData.Rows.Item(i).Item("ZogenSa") = "999" Then
                        MdtKekka.Rows.Item(8).Item("Uma" & SetCnt.ToString) += MMainDtlData.Rows.Item(i).Item("BaTaijyu") + "(計不)"
                    Else
                        If MMainDtlData.Rows.Item(i).Item("ZogenSa").trim = "" Then
                            MdtKekka.Rows.Item(8).Item("Uma" & SetCnt.ToString) += MMainDtlData.Rows.Item(i).Item("BaTaijyu") + "(初出)"
                        Else
                            ' BaTaijyu "480", ZogenFugo "+" and ZogenSa "004" give "480(+4)". An
                            ' empty ZogenFugo is shown as "±", so ZogenSa "000" gives "480(±0)".
                            MdtKekka.Rows.Item(8).Item("Uma" & SetCnt.ToString) = MMainDtlData.Rows.Item(i).Item("BaTaijyu") + "(" + IIf(MMainDtlData.Rows.Item(i).Item("ZogenFugo") = "", "±", MMainDtlData.Rows.Item(i).Item("ZogenFugo")) + GfnCDec(MMainDtlData.Rows.Item(i).Item("ZogenSa")).ToString + ")"
                        End If
                    End If

                    MdtKekka.Rows.Item(9).Item("Uma" & SetCnt.ToString) = JVData_CodeInf.GfnGetShotaiName_Tozai(CStr(MMainDtlData.Rows.Item(i).Item("TozaiCD")))
                    MdtKekka.Rows.Item(10).Item("Uma" & SetCnt.ToString) = GfnCStr(MMainDtlData.Rows.Item(i).Item("BanusiName")).Trim
                    ' Odds "0123" gets a point at index 3, making "012.3", and GfnCDec stores
                    ' 12.3. No place or zero odds leaves the cell empty.
                    If (GfnCDec(MMainDtlData.Rows.Item(i).Item("KakuteiJyuni")) = 0) OrElse (GfnCDec(MMainDtlData.Rows.Item(i).Item("Odds")) = 0) Then
                        MdtKekka.Rows.Item(11).Item("Uma" & SetCnt.ToString) = ""
                    Else
                        MdtKekka.Rows.Item(11).Item("Uma" & SetCnt.ToString) = GfnCDec(MMainDtlData.Rows.Item(i).Item("Odds").Insert(3, "."))
                    End If
                    ' Both branches advance the two counters together, so SyussoTotal stays SetCnt
                    ' - 1.
                    SyussoTotal = SyussoTotal + 1
                    SetCnt = SetCnt + 1

                End If
            Next i

            ' Pads the sheet to 18 columns with empty ones. When there are already 18 or more, the
            ' body never runs, so SyussoTotal is at least 18 after this.
            For SetCnt = SetCnt To 18
                ' Padding columns get controls and data cells cleared to empty text and no
                ' picture. Their numbers follow the last horse column.
                Call sbMakeBacyuCtrlTate(SetCnt, pnlTateShutsubahyoSub)

                MdtKekka.Columns.Add("Uma" & SetCnt.ToString)
                MdtKekka.Columns("Uma" & SetCnt.ToString).SetOrdinal(0)

                pnlTateShutsubahyoSub.Controls("lblWakuban" & SetCnt.ToString).Text = ""
                ' The frame label of a padding column is reset to the default control color with
                ' white text.
                pnlTateShutsubahyoSub.Controls("lblWakuban" & SetCnt.ToString).BackColor = System.Drawing.SystemColors.Control
                pnlTateShutsubahyoSub.Controls("lblWakuban" & SetCnt.ToString).ForeColor = Color.White
                pnlTateShutsubahyoSub.Controls("lblUmaban" & SetCnt.ToString).Text = ""

                pnlTateShutsubahyoSub.Controls("pnlUmaban" & SetCnt.ToString).Controls("txtUmaMei" & SetCnt.ToString).Text = ""
                pnlTateShutsubahyoSub.Controls("pnlUmaban" & SetCnt.ToString).Controls("txtSeireishoku" & SetCnt.ToString).Text = ""
                pnlTateShutsubahyoSub.Controls("pnlUmaban" & SetCnt.ToString).Controls("txtChichiMei" & SetCnt.ToString).Text = ""
                pnlTateShutsubahyoSub.Controls("pnlUmaban" & SetCnt.ToString).Controls("txtHahaMei" & SetCnt.ToString).Text = ""

                CType(pnlTateShutsubahyoSub.Controls("pnlUmaban" & SetCnt.ToString).Controls("picUniform" & SetCnt.ToString), PictureBox).Image = Nothing

                MdtKekka.Rows.Item(0).Item("Uma" & SetCnt.ToString) = ""
                MdtKekka.Rows.Item(1).Item("Uma" & SetCnt.ToString) = ""
                MdtKekka.Rows.Item(2).Item("Uma" & SetCnt.ToString) = ""
                MdtKekka.Rows.Item(3).Item("Uma" & SetCnt.ToString) = ""
                MdtKekka.Rows.Item(4).Item("Uma" & SetCnt.ToString) = ""
                MdtKekka.Rows.Item(5).Item("Uma" & SetCnt.ToString) = ""
                MdtKekka.Rows.Item(6).Item("Uma" & SetCnt.ToString) = ""
                MdtKekka.Rows.Item(7).Item("Uma" & SetCnt.ToString) = ""
                MdtKekka.Rows.Item(8).Item("Uma" & SetCnt.ToString) = ""
                MdtKekka.Rows.Item(9).Item("Uma" & SetCnt.ToString) = ""
                MdtKekka.Rows.Item(10).Item("Uma" & SetCnt.ToString) = ""
                MdtKekka.Rows.Item(11).Item("Uma" & SetCnt.ToString) = ""

                SyussoTotal = SyussoTotal + 1
            Next

            ''パネルのすき間削除
            For i As Integer = SetCnt To (MdtKekka.Columns.Count - 1)
                Call sbDeleteBacyuCtrlTate(i, pnlTateShutsubahyoSub)
            Next

            ''パネルのサイズ制御
            ShutsubaCnt = SyussoTotal
            ' ShutsubaCnt is the visible column count, capped at 18, while SyussoTotal may be
            ' larger.
            If SyussoTotal > 18 Then ShutsubaCnt = 18

            ' The main panel ends at the left edge of pnlUmabanHeader, one 52-pixel column per
            ' visible column.
            pnlTateShutsubahyoMain.Width = 52 * ShutsubaCnt
            pnlTateShutsubahyoMain.Left = pnlUmabanHeader.Left - (52 * ShutsubaCnt)

            pnlTateShutsubahyoSub.Width = 52 * SyussoTotal
            ' With 20 columns the main panel is 52 * 18 = 936 wide and the sub panel is 52 * 20 =
            ' 1040, so the sub panel starts at 936 - 1040 = -104. Its two leftmost columns then
            ' lie past the main panel's left edge.
            pnlTateShutsubahyoSub.Left = pnlTateShutsubahyoMain.Width - (52 * SyussoTotal)

            ''パネルのカウント初期化
            SyutsubaCnt = 1
            ' Positions count from the right: position p gets Left = 52 * (SyussoTotal - p).
            ' With 18 columns, position 1 sits at 52 * 17 = 884 and position 18 at 0. Placed
            ' horses come first, then the groups for IJyoCD 5, 4, 3 and 2, and last the group for
            ' "", 0 and 1.
            For i As Integer = 1 To MaxKakuteiJyuni
                ' Places are read in order. When a slot holding 0 names no control, the IsNot
                ' Nothing test skips it and no position is used.
                If pnlTateShutsubahyoSub.Controls("lblWakuban" & SyutsubahyoHidden(i - 1).ToString()) IsNot Nothing Then
                    pnlTateShutsubahyoSub.Controls("lblWakuban" & SyutsubahyoHidden(i - 1).ToString()).Left = (52 * (SyussoTotal - SyutsubaCnt))
                    pnlTateShutsubahyoSub.Controls("lblUmaban" & SyutsubahyoHidden(i - 1).ToString()).Left = (52 * (SyussoTotal - SyutsubaCnt))
                    pnlTateShutsubahyoSub.Controls("pnlUmaban" & SyutsubahyoHidden(i - 1).ToString()).Left = (52 * (SyussoTotal - SyutsubaCnt))
                    SyutsubaCnt = SyutsubaCnt + 1
                End If
            Next

            ' The IJyoCD groups follow the placed horses in the order 5, 4, 3, 2. Each group keeps
            ' the row order in which its members were met.
            For i As Integer = 1 To DoutyakuCnt
                If pnlTateShutsubahyoSub.Controls("lblWakuban" & DoutyakuHidden(i - 1).ToString()) IsNot Nothing Then
                    pnlTateShutsubahyoSub.Controls("lblWakuban" & DoutyakuHidden(i - 1).ToString()).Left = (52 * (SyussoTotal - SyutsubaCnt))
                    pnlTateShutsubahyoSub.Controls("lblUmaban" & DoutyakuHidden(i - 1).ToString()).Left = (52 * (SyussoTotal - SyutsubaCnt))
                    pnlTateShutsubahyoSub.Controls("pnlUmaban" & DoutyakuHidden(i - 1).ToString()).Left = (52 * (SyussoTotal - SyutsubaCnt))
                    SyutsubaCnt = SyutsubaCnt + 1
                End If
            Next

            For i As Integer = 1 To SikakuCnt
                If pnlTateShutsubahyoSub.Controls("lblWakuban" & SikakuHidden(i - 1).ToString()) IsNot Nothing Then
                    pnlTateShutsubahyoSub.Controls("lblWakuban" & SikakuHidden(i - 1).ToString()).Left = (52 * (SyussoTotal - SyutsubaCnt))
                    pnlTateShutsubahyoSub.Controls("lblUmaban" & SikakuHidden(i - 1).ToString()).Left = (52 * (SyussoTotal - SyutsubaCnt))
                    pnlTateShutsubahyoSub.Controls("pnlUmaban" & SikakuHidden(i - 1).ToString()).Left = (52 * (SyussoTotal - SyutsubaCnt))
                    SyutsubaCnt = SyutsubaCnt + 1
                End If
            Next

            For i As Integer = 1 To JyogaiCnt
                If pnlTateShutsubahyoSub.Controls("lblWakuban" & JyogaiHidden(i - 1).ToString()) IsNot Nothing Then
                    pnlTateShutsubahyoSub.Controls("lblWakuban" & JyogaiHidden(i - 1).ToString()).Left = (52 * (SyussoTotal - SyutsubaCnt))
                    pnlTateShutsubahyoSub.Controls("lblUmaban" & JyogaiHidden(i - 1).ToString()).Left = (52 * (SyussoTotal - SyutsubaCnt))
                    pnlTateShutsubahyoSub.Controls("pnlUmaban" & JyogaiHidden(i - 1).ToString()).Left = (52 * (SyussoTotal - SyutsubaCnt))
                    SyutsubaCnt = SyutsubaCnt + 1
                End If
            Next

            For i As Integer = 1 To TyusiCnt
                If pnlTateShutsubahyoSub.Controls("lblWakuban" & TyusiHidden(i - 1).ToString()) IsNot Nothing Then
                    pnlTateShutsubahyoSub.Controls("lblWakuban" & TyusiHidden(i - 1).ToString()).Left = (52 * (SyussoTotal - SyutsubaCnt))
                    pnlTateShutsubahyoSub.Controls("lblUmaban" & TyusiHidden(i - 1).ToString()).Left = (52 * (SyussoTotal - SyutsubaCnt))
                    pnlTateShutsubahyoSub.Controls("pnlUmaban" & TyusiHidden(i - 1).ToString()).Left = (52 * (SyussoTotal - SyutsubaCnt))
                    SyutsubaCnt = SyutsubaCnt + 1
                End If
            Next

            ' The group for "", "0", "1", unlisted codes and empty KettoNum rows comes last.
            For i As Integer = 1 To TorisukiCnt
                If pnlTateShutsubahyoSub.Controls("lblWakuban" & TorisukiHidden(i - 1).ToString()) IsNot Nothing Then
                    pnlTateShutsubahyoSub.Controls("lblWakuban" & TorisukiHidden(i - 1).ToString()).Left = (52 * (SyussoTotal - SyutsubaCnt))
                    pnlTateShutsubahyoSub.Controls("lblUmaban" & TorisukiHidden(i - 1).ToString()).Left = (52 * (SyussoTotal - SyutsubaCnt))
                    pnlTateShutsubahyoSub.Controls("pnlUmaban" & TorisukiHidden(i - 1).ToString()).Left = (52 * (SyussoTotal - SyutsubaCnt))
                    SyutsubaCnt = SyutsubaCnt + 1
                End If
            Next

            ' Whatever is left, the padding columns, is placed by its own column
            ' number, starting at the next free position.
            For i As Integer = SyutsubaCnt To SyussoTotal
                ' With 12 horses all placed, positions 1 to 12 are used, so padding columns 13 to
                ' 18 sit at their own numbers: 13 at 52 * 5 = 260 and 18 at 0.
                If pnlTateShutsubahyoSub.Controls("lblWakuban" & i.ToString()) IsNot Nothing Then
                    pnlTateShutsubahyoSub.Controls("lblWakuban" & i.ToString()).Left = (52 * (SyussoTotal - i))
                    pnlTateShutsubahyoSub.Controls("lblUmaban" & i.ToString()).Left = (52 * (SyussoTotal - i))
                    pnlTateShutsubahyoSub.Controls("pnlUmaban" & i.ToString()).Left = (52 * (SyussoTotal - i))
                End If
            Next

            pnlTateShutsubahyoMain.Refresh()

            ' Rows 11 down to 7 are removed from the end, so each RemoveAt index still points at
            ' the intended row.
            For i As Integer = 11 To 7 Step -1
                MdtKekka.Rows.RemoveAt(i)
                MdtHedKekka.Rows.RemoveAt(i)
            Next
            ' Switching the bottom panel is skipped in background mode.
            If VBackGroundMode = False Then
                Call ChangeBottomPanel(pnlTateKekka)
            End If

            ' The columns are put in the order of the horse columns first: Mono's DisplayIndex (set
            ' below) does not move a column between the others as .NET does.
            For Each dcKekka As DataColumn In MdtKekka.Columns.Cast(Of DataColumn).OrderBy(Function(c) pnlTateShutsubahyoSub.Controls("pnlUmaban" & c.ColumnName.Substring(3)).Left).ToArray
                ' ToArray fixes the sorted list before any SetOrdinal call. Moving each column to
                ' the end in ascending Left order leaves the leftmost panel's column first.
                dcKekka.SetOrdinal(MdtKekka.Columns.Count - 1)
            Next
            ' The ordering loops below find grid columns by their "Uma" names, so binding must
            ' come first.
            dgvTateKekka.DataSource = MdtKekka

            ' The header grid's selection colors equal its normal colors, so a selected header
            ' cell looks unchanged.
            dgvTateHedKekka.DataSource = MdtHedKekka
            dgvTateHedKekka.Columns("Hed").Width = 50
            dgvTateHedKekka.Columns("Hed").DefaultCellStyle.ForeColor = Color.Black
            dgvTateHedKekka.Columns("Hed").DefaultCellStyle.BackColor = Color.Silver
            dgvTateHedKekka.Columns("Hed").DefaultCellStyle.SelectionForeColor = dgvTateHedKekka.Columns("Hed").DefaultCellStyle.ForeColor
            dgvTateHedKekka.Columns("Hed").DefaultCellStyle.SelectionBackColor = dgvTateHedKekka.Columns("Hed").DefaultCellStyle.BackColor

            ''DataGridViewサイズと位置制御
            dgvTateKekka.Width = (52 * ShutsubaCnt) + 3
            ' The grid is 3 pixels wider than the visible columns and starts 2 pixels left of the
            ' main panel's left position.
            dgvTateKekka.Left = pnlUmabanHeader.Left - (52 * ShutsubaCnt) - 2

            ' The position counter restarts at 1 for the grid pass.
            SyutsubaCnt = 1
            ' Same order as the panel layout above, so each grid column sits under its horse's
            ' panel. DisplayIndex = SyussoTotal - position puts position 1 at the right.
            For i As Integer = 1 To MaxKakuteiJyuni
                ' Every grid column gets 52 pixels, the same width as one panel column.
                If dgvTateKekka.Columns("Uma" & SyutsubahyoHidden(i - 1).ToString()) IsNot Nothing Then

                    dgvTateKekka.Columns("Uma" & SyutsubahyoHidden(i - 1).ToString()).Width = 52
                    dgvTateKekka.Columns("Uma" & SyutsubahyoHidden(i - 1).ToString()).DisplayIndex = (SyussoTotal - SyutsubaCnt)

                    SyutsubaCnt = SyutsubaCnt + 1
                End If
            Next

            For i As Integer = 1 To DoutyakuCnt
                If dgvTateKekka.Columns("Uma" & DoutyakuHidden(i - 1).ToString()) IsNot Nothing Then
                    dgvTateKekka.Columns("Uma" & DoutyakuHidden(i - 1).ToString()).Width = 52
                    dgvTateKekka.Columns("Uma" & DoutyakuHidden(i - 1).ToString()).DisplayIndex = (SyussoTotal - SyutsubaCnt)
                    SyutsubaCnt = SyutsubaCnt + 1
                End If
            Next

            For i As Integer = 1 To SikakuCnt
                If dgvTateKekka.Columns("Uma" & SikakuHidden(i - 1).ToString()) IsNot Nothing Then
                    dgvTateKekka.Columns("Uma" & SikakuHidden(i - 1).ToString()).Width = 52
                    dgvTateKekka.Columns("Uma" & SikakuHidden(i - 1).ToString()).DisplayIndex = (SyussoTotal - SyutsubaCnt)
                    SyutsubaCnt = SyutsubaCnt + 1
                End If
            Next

            For i As Integer = 1 To JyogaiCnt
                If dgvTateKekka.Columns("Uma" & JyogaiHidden(i - 1).ToString()) IsNot Nothing Then
                    dgvTateKekka.Columns("Uma" & JyogaiHidden(i - 1).ToString()).Width = 52
                    dgvTateKekka.Columns("Uma" & JyogaiHidden(i - 1).ToString()).DisplayIndex = (SyussoTotal - SyutsubaCnt)
                    SyutsubaCnt = SyutsubaCnt + 1
                End If
            Next

            For i As Integer = 1 To TyusiCnt
                If dgvTateKekka.Columns("Uma" & TyusiHidden(i - 1).ToString()) IsNot Nothing Then
                    dgvTateKekka.Columns("Uma" & TyusiHidden(i - 1).ToString()).Width = 52
                    dgvTateKekka.Columns("Uma" & TyusiHidden(i - 1).ToString()).DisplayIndex = (SyussoTotal - SyutsubaCnt)
                    SyutsubaCnt = SyutsubaCnt + 1
                End If
            Next

            For i As Integer = 1 To TorisukiCnt
                If dgvTateKekka.Columns("Uma" & TorisukiHidden(i - 1).ToString()) IsNot Nothing Then
                    dgvTateKekka.Columns("Uma" & TorisukiHidden(i - 1).ToString()).Width = 52
                    dgvTateKekka.Columns("Uma" & TorisukiHidden(i - 1).ToString()).DisplayIndex = SyussoTotal - SyutsubaCnt
                    SyutsubaCnt = SyutsubaCnt + 1
                End If
            Next

            ' Padding columns take DisplayIndex SyussoTotal - column number, as their panels did.
            For i As Integer = SyutsubaCnt To SyussoTotal
                If dgvTateKekka.Columns("Uma" & i.ToString) IsNot Nothing Then
                    dgvTateKekka.Columns("Uma" & i.ToString).Width = 52
                    dgvTateKekka.Columns("Uma" & i.ToString).DisplayIndex = (SyussoTotal - i)
                End If
            Next

            ' The grid refresh is skipped in background mode.
            If VBackGroundMode = False Then dgvTateKekka.Refresh()

            ' A MaxJyuni of 0 means no "01" row was met, so column Uma1 is selected instead.
            If MaxJyuni = 0 Then MaxJyuni = 1
            ' Selects row 0 of the chosen column. The column is found by name, so the selection
            ' holds whatever DisplayIndex was set.
            dgvTateKekka(dgvTateKekka.Columns("Uma" & MaxJyuni.ToString()).Index, 0).Selected = True

            ' Cleared before returning; the Finally block clears it again on every path.
            MdgvEditFlg = False
            Return True
        Catch ex As Exception
            ' The full exception text is logged, then the exception is thrown again to the caller.
            GsbError(ex.ToString)
            Throw ex
        Finally
            ' Runs on success and failure alike: it clears the edit flag and disposes the database
            ' accessor.
            MdgvEditFlg = False
            JyuniList = Nothing
            accessor.Dispose()
        End Try
    End Function

End Class
