' Partial form code for a race card that wraps the race key in properties, registers a tab button
' with the parent when loaded, and fills every section of the card when first shown. Load reads
' only row 0 of MMainRaceData to build a long title and a short label, and hands both to the
' parent frmUmaMain. Shown runs the section loaders in a fixed order. It sets MMode before each
' call and sets the section load flags only after a whole pass succeeds. Disposed releases the
' shared tables and the dialog created in Load. Each handler reports exceptions through GsbError
' rather than passing them on.
Imports UmaJVData
Imports AMSBase
Imports System.Windows.Forms

Partial Public Class frmSBH0020
    Inherits UmaViewNext.frmUmaBase

    ''' <summary>
    ''' The race key properties only read and write their matching M fields, with no validation or
    ''' formatting, so callers must give strings in the form the loaders expect.
    ''' </summary>
    Public Property Year() As String
        Get
            Year = MYear
        End Get
        Set(ByVal Value As String)
            MYear = Value
        End Set
    End Property
    Public Property MonthDay() As String
        Get
            MonthDay = MMonthDay
        End Get
        Set(ByVal Value As String)
            MMonthDay = Value
        End Set
    End Property

    Public Property JyoCD() As String
        Get
            JyoCD = MJyoCD
        End Get
        Set(ByVal Value As String)
            MJyoCD = Value
        End Set
    End Property

    Public Property Kaiji() As String
        Get
            Kaiji = MKaiji
        End Get
        Set(ByVal Value As String)
            MKaiji = Value
        End Set
    End Property

    Public Property Nichiji() As String
        Get
            Nichiji = MNichiji
        End Get
        Set(ByVal Value As String)
            MNichiji = Value
        End Set
    End Property
    Public Property RaceNum() As String
        Get
            RaceNum = MRaceNum
        End Get
        Set(ByVal Value As String)
            MRaceNum = Value
        End Set
    End Property
    ''' <summary>
    ''' In Load this is the value passed to GfnGetKyosoJoken; Shown then replaces MDataKbn with the
    ''' race row's DataKubun, so a value set here lasts only until then.
    ''' </summary>
    Public Property DataKbn() As String
        Get
            DataKbn = MDataKbn
        End Get
        Set(ByVal Value As String)
            MDataKbn = Value
        End Set
    End Property

#Region "初期処理"
    ''' <summary>
    ''' フォームロード時の処理
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub frmSBH0020_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Everything below reads row 0 of MMainRaceData, so the table needs at least one row;
        ' otherwise the indexing throws, the Catch reports it, and no button is added to the
        ' parent.
        Try
            ' The course dialog the header and コース情報 use; the one place and size of the section panels
            MobjForm = New frmCRS0010
            MPoint = New Point(0, Me.pnlTateShutsubahyo.Top)
            MSize = New Size(Me.pnlTateShutsubahyoBase.Width, Me.pnlTateShutsubahyo.Height)
            '親フォームへ自分のフォーム情報を渡す

            Dim strShisetsuCD As String
            Dim strShisetsuName As String = ""
            Dim strSyubetsuName As String = ""
            Dim strJyokenName As String
            Dim strGradeName As String = ""
            Dim strShisetsuName1 As String

            ' This is the formal race name; when it comes back empty, the title ends with the
            ' condition name instead.
            strShisetsuName1 = GsbSetRaceName(CType(MMainRaceData.Rows(0)("Hondai"), String), CType(MMainRaceData.Rows(0)("Fukudai"), String), CType(MMainRaceData.Rows(0)("Kakko"), String), CType(MMainRaceData.Rows(0)("Kubun"), Integer), CType(MMainRaceData.Rows(0)("Nkai"), Integer))

            strJyokenName = GfnGetKyosoJoken(MDataKbn, MMainRaceData.Rows(0)("SyubetuCD"), _
                                             New String() {MMainRaceData.Rows(0)("JyokenCD1"), _
                                                           MMainRaceData.Rows(0)("JyokenCD2"), _
                                                           MMainRaceData.Rows(0)("JyokenCD3"), _
                                                           MMainRaceData.Rows(0)("JyokenCD4"), _
                                                           MMainRaceData.Rows(0)("JyokenCD5")}, _
                                             MMainRaceData.Rows(0)("KigoCD"), _
                                             MMainRaceData.Rows(0)("JyuryoCD"), _
                                             MMainRaceData.Rows(0)("JyokenName"), _
                                             MMainRaceData.Rows(0)("Year"), MMainRaceData.Rows(0)("MonthDay"))

            ' Only grade codes A, B, C, D, F, G, H and L get a grade label. Any other code leaves
            ' strGradeName empty, yet the space added before it still goes in, giving two spaces
            ' in a row.
            If New String() {"A", "B", "C", "D", "F", "G", "H", "L"}.Contains(CType(MMainRaceData.Rows(0)("GradeCD"), String)) Then
                strGradeName = GfnChkJapanGrade(CType(MMainRaceData.Rows(0)("Year"), String), CType(MMainRaceData.Rows(0)("TokuNum"), String), MMainRaceData.Rows(0)("GradeCD"), CType(MMainRaceData.Rows(0)("Hondai"), String))
            Else
                strGradeName = ""
            End If

            ' Insert(2, "/") puts a slash after the first two characters, so an MMDD value becomes
            ' MM/DD, and the year makes it YYYY/MM/DD.
            strShisetsuName = MMainRaceData.Rows(0)("Year") & "/" & _
                                    MMainRaceData.Rows(0)("MonthDay").Insert(2, "/")

            ' The weekday abbreviation is added in parentheses only when a weekday code is
            ' present.
            If MMainRaceData.Rows(0)("YoubiCD") <> "" Then
                strShisetsuName = strShisetsuName & "(" & _
                                                GfnGetRyaku1Name_Days(CType(MMainRaceData.Rows(0)("YoubiCD"), String)) & ")"
            End If

            strShisetsuName = strShisetsuName & " " & _
                                    GfnGetWithoutJyoName_Keibajo(MMainRaceData.Rows(0)("JyoCD"))
            strShisetsuName = strShisetsuName & " " & strGradeName

            ' Race number "00" adds nothing; any other value goes through GfnCnvRaceNum and
            ' GfnCDec and gets an R suffix, with no zero padding, unlike the label below.
            strShisetsuName = strShisetsuName & IIf(MMainRaceData.Rows(0)("RaceNum") = "00", "", _
                                                    " " & GfnCDec(GfnCnvRaceNum(CType(MMainRaceData.Rows(0)("RaceNum"), String))) & "R")

            strShisetsuName = strShisetsuName & " " & IIf(strShisetsuName1 = "", strJyokenName, strShisetsuName1)

            ' The short label reuses the venue name and pads the race number to two digits with
            ' ToString("00"), so a converted 5 gives "05"; race "00" leaves the venue name alone.
            strShisetsuCD = GfnGetWithoutJyoName_Keibajo(MMainRaceData.Rows(0)("JyoCD"))
            strSyubetsuName = strShisetsuCD & IIf(MMainRaceData.Rows(0)("RaceNum") = "00", "", _
                                                    " " & GfnCDec(GfnCnvRaceNum(CType(MMainRaceData.Rows(0)("RaceNum"), String))).ToString("00"))
            ' The cast requires the parent to be a frmUmaMain, otherwise it throws into the Catch;
            ' the form is registered under Me.Name with the short label and the long title.
            CType(Me.ParentForm, frmUmaMain).GbsAddFormBtn(Me.Name, strSyubetsuName, strShisetsuName)

        Catch ex As Exception
            GsbError(ex.ToString)
        Finally
        End Try
    End Sub
    ''' <summary>
    ''' フォームクローズ後の処理
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub frmSBH0020_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        ' Drops the references to the section tables so they can be collected; for the Point and
        ' Size structures, Nothing resets them to their default value rather than to a null.
        Try
            'フォーム毎のクリア処理を行ってください
            MPoint = Nothing
            MSize = Nothing
            MMainDtlData = Nothing
            MdtHedShutsubahyo = Nothing
            MdtHedChakudosu = Nothing
            MdtHedZenso = Nothing
            MdtHedYoso = Nothing
            MdtHedKekka = Nothing
            MdtShutsubahyo = Nothing
            MdtOdds = Nothing
            MdtChakudosu = Nothing
            MdtZenso = Nothing
            MdtZensoRaceKey = Nothing
            MdtGradeColor = Nothing
            MdtYoso = Nothing
            MdtKekka = Nothing
            MdtOddsTanFuku = Nothing
            MdtOddsWakuren = Nothing
            MdtOddsUmaren = Nothing
            MdtOddsWide = Nothing
            MdtOddsUmatan = Nothing
            MdtOdds3Renfuku = Nothing
            MdtOdds3Rentan = Nothing

            ' The dialog from Load is disposed only when it exists and is not already disposed.
            If Not (MobjForm Is Nothing) Then
                If MobjForm.IsDisposed = False Then
                    MobjForm.Dispose()
                End If
            End If
            MobjForm = Nothing
        Catch ex As Exception
            GsbError(ex.ToString)
        End Try
    End Sub
#End Region

    Private Sub frmSBH0020_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        Try
            ' When the grid has columns, the last column of its first row is selected and the grid
            ' is focused before loading.
            If Me.dgvTateShutsubahyo.ColumnCount >= 1 Then
                Me.dgvTateShutsubahyo(Me.dgvTateShutsubahyo.ColumnCount - 1, 0).Selected = True
                Me.dgvTateShutsubahyo.Select()
            End If

            ' The data kind is taken from the race row before sbSetHeader and the loaders read it.
            MDataKbn = CStr(MMainRaceData.Rows(0)("DataKubun"))
            sbSetHeader()
            MMode = eMode.Shutsubahyo

            ' Each pass clears RetryFlag, then loads odds 1, odds 2, chakudo, zenso and yoso in
            ' that order. A False result ends Shown unless RetryFlag is set. The flag is not
            ' cleared between steps, so once a step sets it the pass keeps going. The pass repeats
            ' only if fnSetYoso also returns False with the flag set.
            Do
                RetryFlag = False

                MMode = eMode.Odds1
                Me.pnlTateOdds1.Visible = True
                If fnSetOdds1(True) = False AndAlso RetryFlag = False Then Exit Sub

                MMode = eMode.Odds2
                Me.pnlTateOdds2.Visible = True
                If fnSetOdds2(True) = False AndAlso RetryFlag = False Then Exit Sub

                MMode = eMode.Chakudosu
                Me.pnlTateChakudosu.Visible = True
                If fnSetChakudo(True) = False AndAlso RetryFlag = False Then Exit Sub

                MMode = eMode.Zenso
                Me.pnlTateZensoJoho.Visible = True
                If fnSetZenso(True) = False AndAlso RetryFlag = False Then Exit Sub

                MMode = eMode.Yoso
                Me.pnlTateYoso.Visible = True
                If fnSetYoso(True) = True Then Exit Do
                If RetryFlag = False Then Exit Sub
            Loop

            ' Reached only after fnSetYoso returns True, so these flags, shutsubahyo's included,
            ' are set together; every early exit above leaves them untouched.
            MblnOdd1LoadFlag = True
            MblnOdd2LoadFlag = True
            MblnChakudoLoadFlag = True
            MblnZensoLoadFlag = True
            MblnYosoLoadFlag = True
            MblnShutsubahyoLoadFlag = True
            MKekkaDispFlag = False

            ' Kinds 3 to 7, A and B also load shutsubahyo, harai and kekka with the same retry
            ' scheme. The kekka step is the only one called with False, and MKekkaDispFlag becomes
            ' True afterwards.
            If New String() {"3", "4", "5", "6", "7", "A", "B"}.Contains(MDataKbn) Then
                Do
                    RetryFlag = False

                    MMode = eMode.Shutsubahyo
                    Me.pnlTateShutsubahyo.Visible = True
                    If fnSetShutsubahyo(True) = False AndAlso RetryFlag = False Then Exit Sub

                    MMode = eMode.Harai
                    Me.pnlTateHarai.Visible = True
                    If fnSetHarai(True) = False AndAlso RetryFlag = False Then Exit Sub

                    MMode = eMode.Kekka
                    Me.pnlTateKekka.Visible = True
                    If fnSetShutsubahyoKekka(False) = True Then Exit Do
                    If RetryFlag = False Then Exit Sub
                Loop

                MblnShutsubahyoLoadFlag = True
                MblnHaraiLoadFlag = True
                MblnKekkaLoadFlag = True
                MKekkaDispFlag = True
            Else
                ' Other kinds load only shutsubahyo, passing False. This loop does not clear
                ' RetryFlag itself, so it repeats only while the call returns False and RetryFlag
                ' is True at that moment.
                Do
                    MMode = eMode.Shutsubahyo
                    If fnSetShutsubahyo(False) = True Then Exit Do
                    If RetryFlag = False Then Exit Sub
                Loop

                MblnShutsubahyoLoadFlag = True
                MKekkaDispFlag = False
            End If

            Dim objSize As System.Drawing.Size = Nothing
            Dim objPoint As System.Drawing.Point = Nothing
            ' Both layouts fix the base panel height at 506, and the horizontal layout also moves
            ' its base panel to the vertical base panel's Y. Size and Location return copies, so
            ' each is changed and then assigned back.
            If MblnTate Then
                objSize = Me.pnlTateShutsubahyoBase.Size
                objSize.Height = 506
                Me.pnlTateShutsubahyoBase.Size = objSize
            Else
                objSize = Me.pnlYokoShutsubahyoBase.Size
                objSize.Height = 506
                Me.pnlYokoShutsubahyoBase.Size = objSize
                objPoint = Me.pnlYokoShutsubahyoBase.Location
                objPoint.Y = Me.pnlTateShutsubahyoBase.Location.Y
                Me.pnlYokoShutsubahyoBase.Location = objPoint
            End If

            Me.lblHedWakuban.Visible = True
            Me.lblHedUmaban.Visible = True
            Me.pnlUmabanHeader.Visible = True
            Me.lblHedFuku.Visible = True
            Me.pnlTateShutsubahyoSub.Visible = True

            ' With Programmatic sort mode a header click no longer sorts the odds grids by itself;
            ' any sorting has to be done in code.
            For i As Integer = 0 To Me.dgvTateOddsTanFuku.Columns.Count - 1
                ' ｽｸﾞﾘｯｸﾞ属性の情報をｾｯﾄ
                Me.dgvTateOddsTanFuku.Columns(i).SortMode = DataGridViewColumnSortMode.Programmatic
            Next

            For i As Integer = 0 To Me.dgvTateOddsUmaren.Columns.Count - 1
                ' ｽｸﾞﾘｯｸﾞ属性の情報をｾｯﾄ
                Me.dgvTateOddsUmaren.Columns(i).SortMode = DataGridViewColumnSortMode.Programmatic
            Next

            For i As Integer = 0 To Me.dgvTateOddsWakuren.Columns.Count - 1
                ' ｽｸﾞﾘｯｸﾞ属性の情報をｾｯﾄ
                Me.dgvTateOddsWakuren.Columns(i).SortMode = DataGridViewColumnSortMode.Programmatic
            Next

            For i As Integer = 0 To Me.dgvTateOddsWide.Columns.Count - 1
                ' ｽｸﾞﾘｯｸﾞ属性の情報をｾｯﾄ
                Me.dgvTateOddsWide.Columns(i).SortMode = DataGridViewColumnSortMode.Programmatic
            Next

            For i As Integer = 0 To Me.dgvTateOddsUmatan.Columns.Count - 1
                ' ｽｸﾞﾘｯｸﾞ属性の情報をｾｯﾄ
                Me.dgvTateOddsUmatan.Columns(i).SortMode = DataGridViewColumnSortMode.Programmatic
            Next

            For i As Integer = 0 To Me.dgvTateOdds3Renfuku.Columns.Count - 1
                ' ｽｸﾞﾘｯｸﾞ属性の情報をｾｯﾄ
                Me.dgvTateOdds3Renfuku.Columns(i).SortMode = DataGridViewColumnSortMode.Programmatic
            Next

            For i As Integer = 0 To Me.dgvTateOdds3rentan.Columns.Count - 1
                ' ｽｸﾞﾘｯｸﾞ属性の情報をｾｯﾄ
                Me.dgvTateOdds3rentan.Columns(i).SortMode = DataGridViewColumnSortMode.Programmatic
            Next

            ' Kinds A and B enable only the result button and return, leaving btnHarai as it was.
            If MDataKbn = "A" OrElse MDataKbn = "B" Then
                Me.btnKekka.Enabled = True
                Exit Sub
            End If

            ' Numeric kinds 3 to 7 enable both buttons and other numbers disable them, so "2"
            ' disables and "5" enables. CDbl needs a numeric string here, so any other non-numeric
            ' kind throws into the Catch.
            If CDbl(MDataKbn) < 3 OrElse CDbl(MDataKbn) > 7 Then
                Me.btnKekka.Enabled = False
                Me.btnHarai.Enabled = False
            Else
                Me.btnKekka.Enabled = True
                Me.btnHarai.Enabled = True
            End If

        Catch ex As Exception
            GsbError(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' 馬番情報のジャンプメニュー表示処理
    ''' </summary>
    ''' <param name="sender">コントロール</param>
    ''' <param name="e">イベントデータ</param>
    ''' <remarks></remarks>
    Private Sub sbJumpUma(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)

        ' Mouse handler for a horse row: builds a jump list for the horse, sire, dam and owner,
        ' shows it modally, then has the parent open what the list returns.
        Dim frmJumpList As frmJumpList = Nothing
        Dim intGyo As Integer
        Dim audtRaceId As JVLink_Stluct.RACE_ID = Nothing

        Try
            If mdlMain.GfnIsCheckWatchEvent() = True Then Exit Sub


            intGyo = 0
            If e.Button <> Windows.Forms.MouseButtons.Left Then
                Exit Sub
            End If

            ' The sender's Tag holds a one-based row number, so Tag 3 maps to row index 2; a Tag
            ' past the last row of MMainDtlData ends the handler.
            intGyo = GfnCInt(sender.Tag) - 1
            If intGyo > MMainDtlData.Rows.Count - 1 Then
                Exit Sub
            End If

            Me.Cursor = Cursors.WaitCursor
            frmJumpList = New frmJumpList

            '馬
            If MMainDtlData.Rows(intGyo)("Bamei").ToString.Trim <> "" Then
                ' Horse, sire and dam are each added with their own key column only when the name
                ' is non-blank; the race ID passed is the structure's default value.
                frmJumpList.GsbListDataAdd(clsMasterCom.eSyubetsu.UMA, MMainDtlData.Rows(intGyo)("Bamei").ToString.Trim, MMainDtlData.Rows(intGyo)("KettoNum").ToString.Trim, "", audtRaceId)
            End If

            '父
            If MMainDtlData.Rows(intGyo)("ChichiMei").ToString.Trim <> "" Then
                frmJumpList.GsbListDataAdd(clsMasterCom.eSyubetsu.HANSHOKUBA, MMainDtlData.Rows(intGyo)("ChichiMei").ToString.Trim, MMainDtlData.Rows(intGyo)("ChichiHansyokuNum").ToString.Trim, "", audtRaceId)
            End If

            '母
            If MMainDtlData.Rows(intGyo)("HahaMei").ToString.Trim <> "" Then
                frmJumpList.GsbListDataAdd(clsMasterCom.eSyubetsu.HANSHOKUBA, MMainDtlData.Rows(intGyo)("HahaMei").ToString.Trim, MMainDtlData.Rows(intGyo)("HahaHansyokuNum").ToString.Trim, "", audtRaceId)
            End If

            '馬主
            If GfnCDec(MMainDtlData.Rows(intGyo)("BanusiCode").ToString.Trim) <> 0 Then
                ' Unlike the name checks above, the owner is tested by the numeric value of its
                ' code rather than by whether it is blank.
                frmJumpList.GsbListDataAdd(clsMasterCom.eSyubetsu.BANUSHI, MMainDtlData.Rows(intGyo)("BanusiName").ToString.Trim, MMainDtlData.Rows(intGyo)("BanusiCode").ToString.Trim, "", audtRaceId)
            End If

            'モーダルによる表示
            frmJumpList.ShowDialog(Me)

            '戻り値からの遷移処理
            CType(Me.ParentForm, frmUmaMain).GsbOpenFromJumpList(frmJumpList.MasterSyubetu,
                         frmJumpList.MasterCode, Me, "", audtRaceId)


        Catch ex As Exception
            GsbError(ex.ToString)
        Finally
            ' This block runs on every path, including the early exits, so the dialog is always
            ' disposed and the wait cursor restored.
            If Not frmJumpList Is Nothing Then
                frmJumpList.Dispose()
                frmJumpList = Nothing
            End If
            If Me.Cursor <> Cursors.Default Then
                Me.Cursor = Cursors.Default
            End If
        End Try

    End Sub

End Class
