' Fills key/value DataTables for a printed training-time page: race header label values first,
' then up to five training-time records per entered horse, read from the JV_HC_HANRO table. Each
' horse's records are read by partial key match starting from the race date, and reading stops at
' the first record that belongs to another horse, falls after the race date, or falls before a
' cutoff. The cutoff comes from the horse's column in MdtZensoRaceKey, or is one year before the
' race. Print slots are numbered only for horses that produce at least one record.
Imports AMSControl
Imports UmaJVData.JVLink_Stluct
Imports UmaJVData.JVData_IndexInf
Partial Public Class frmSBH0020
    Inherits frmUmaBase


    ''' <summary>
    ''' 選択モード
    ''' </summary>
    ''' <remarks></remarks>
    Private Enum eMode As Integer
        ''' <summary>
        ''' Members are numbered from 1, so 0 is not a valid mode.
        ''' </summary>
        Shutsubahyo = 1
        Odds1 = 2
        Odds2 = 3
        Chakudosu = 4
        Zenso = 5
        Yoso = 6
        Kekka = 7
        Harai = 8
    End Enum

#Region "変数"

#End Region

    Private Function fnSetPrintDataPage4(ByRef RdtData As DataTable _
                                       , ByRef RdtForeColor As DataTable _
                                       , ByRef RdtBackColor As DataTable _
                                       , ByRef RdtLineColor As DataTable _
                                       ) As Boolean
        '------------------------------------------------------------------------------
        '機能：シミュレーション打開面用帳票データ設定
        '引数：RdtData      - (INPUT)印刷対象ﾃﾞｰﾀ
        '      RdtForeColor - (INPUT)前景色ﾃｰﾌﾞﾙ
        '      RdtBackColor - (INPUT)背景色ﾃｰﾌﾞﾙ
        '
        '戻値：True=正常、False=異常
        '------------------------------------------------------------------------------
        Dim Rec As Integer  'ﾚｺｰﾄﾞ位置
        Dim UmaMax As Integer

        Dim Ret As Integer
        Dim LsRet As Boolean
        Dim LiCnt As Integer = MMainDtlData.Rows.Count

        Dim LiRow1 As Integer
        Dim LiRow2 As Integer

        Dim LsZenso() As String
        Dim LsChookaDate As String
        Dim lsDate As String

        Dim JVHCHanroRd As JV_HC_HANRO
        Dim KeyHanroRd As JV_HC_HANRO_INDEX_1
        Dim WrkBuff As String

        Dim tclsJvData As AMSDatabase.AMSDatabase

        'ﾜｰｸ初期化
        Ret = 0
        LiRow1 = 0
        LiRow2 = 0
        lsDate = ""

        LsRet = False

        ' Cutoff text is the race year minus one followed by MMonthDay, i.e. one year before the
        ' race; it is used when a horse has no previous-race date.
        LsChookaDate = (AMSBase.Cmn.GfnCDec(MYear) - 1).ToString & MMonthDay

        JVHCHanroRd = New JV_HC_HANRO
        KeyHanroRd = New JV_HC_HANRO_INDEX_1
        WrkBuff = ""

        tclsJvData = New AMSDatabase.AMSDatabase(clsJvnDb)

        '出走馬数の算出（登録頭数より）
        UmaMax = 18
        ' At least 18 slots are assumed; with 20 entry rows UmaMax becomes 20. It sets the
        ' reversed column index into MdtZensoRaceKey below.
        If 18 < MMainDtlData.Rows.Count Then
            UmaMax = MMainDtlData.Rows.Count
        End If

        Try
            'レースデータ＆出馬表印刷
            RdtData.Rows.Add("txtKikan", lblKikan.Text)
            RdtData.Rows.Add("txtGrade", lblGrade.Text)

            ' Each ARGB channel is padded to three digits, so opaque red (255,255,0,0) becomes
            ' "255255000000".
            RdtForeColor.Rows.Add("txtGrade", lblGrade.ForeColor.A.ToString("000") & lblGrade.ForeColor.R.ToString("000") & lblGrade.ForeColor.G.ToString("000") & lblGrade.ForeColor.B.ToString("000"))

            RdtData.Rows.Add("txtBasho", lblBasho.Text)
            RdtData.Rows.Add("txtKyori", lblKyori.Text)
            RdtData.Rows.Add("txtTenki", lblTenki.Text)
            RdtData.Rows.Add("txtBaba", lblBaba.Text)
            RdtData.Rows.Add("txtTime", lblTime.Text)
            'コース表示
            RdtData.Rows.Add("txtCourse", IIf(ToolTip1.GetToolTip(lblCourse) = "", lblCourse.Text, ToolTip1.GetToolTip(lblCourse)))

            '出走馬名印刷
            For Rec = 0 To LiCnt - 1
                LiRow1 = 1

                '調教データ読込
                KeyHanroRd.Initialize()
                'ｷｰ項目のみの検索
                KeyHanroRd.KettoNum = MMainDtlData.Rows(Rec).Item("KettoNum").ToString.Trim
                ' The key is the horse's KettoNum plus the race Year and MonthDay; the
                ' partial-match read positions the cursor there.
                KeyHanroRd.ChokyoDate = MMainRaceData.Rows(0).Item("Year") & MMainRaceData.Rows(0).Item("MonthDay")
                KeyHanroRd.SetIndex()

                'ﾚｺｰﾄﾞﾛｯｸ無し
                Ret = mdlUmaCmn.GfnDataSelect(tclsJvData, "JV_HC_HANRO", 1, KeyHanroRd.stcIndexInfo, AmsDb.AmsDb.COMPPARE.KEY_PARTIAL_MATCH, AmsDb.AmsDb.READMODE.READ_KEY, WrkBuff, Nothing)
                '全て正常終了の場合
                Do While (Ret = 0)

                    JVHCHanroRd.SetData(WrkBuff)

                    ' The partial match can move on to another horse's records, so the KettoNum
                    ' must be checked on each read.
                    If JVHCHanroRd.KettoNum.Trim <> MMainDtlData.Rows(Rec).Item("KettoNum").ToString.Trim Then
                        Exit Do
                    End If
                    '超過した場合
                    If MYear & MMonthDay < JVHCHanroRd.ChokyoDate.Year & JVHCHanroRd.ChokyoDate.Month & JVHCHanroRd.ChokyoDate.Day Then
                        Exit Do
                    End If

                    'LsZenso = "5/22:京都|6/12:京都"
                    LsZenso = MdtZensoRaceKey.Rows(0).Item((UmaMax - 1) - Rec).ToString.Split(CChar("|"))
                    ' A single element means the text had no "|", so the one-year cutoff applies;
                    ' otherwise the first two parts, joined, form the cutoff.
                    If LsZenso.Length = 1 Then
                        If LsChookaDate > JVHCHanroRd.ChokyoDate.Year & JVHCHanroRd.ChokyoDate.Month & JVHCHanroRd.ChokyoDate.Day Then
                            Exit Do
                        End If
                    Else
                        If LsZenso(0) & LsZenso(1) > JVHCHanroRd.ChokyoDate.Year & JVHCHanroRd.ChokyoDate.Month & JVHCHanroRd.ChokyoDate.Day Then
                            Exit Do
                        End If
                    End If

                    'タイム結果印刷
                    If LiRow1 > 5 Then
                        Exit Do
                    End If

                    ' A slot number is allocated only on a horse's first qualifying record, so
                    ' horses with none leave no gap and slot numbers do not follow Umaban.
                    If LiRow1 = 1 Then
                        'コメント位置指定
                        If LsRet = False Then
                            LsRet = True
                        End If
                        'コメント位置指定

                        LiRow2 = LiRow2 + 1


                        '馬番＆馬名
                        RdtData.Rows.Add("txtUma" & LiRow2.ToString("00"), MMainDtlData.Rows(Rec).Item("Umaban") & IIf(MMainDtlData.Rows(Rec).Item("Umaban") = "", "", ":") & MMainDtlData.Rows(Rec).Item("Bamei"))

                    End If

                        lsDate = JVHCHanroRd.ChokyoDate.Year & "/" & JVHCHanroRd.ChokyoDate.Month & "/" & JVHCHanroRd.ChokyoDate.Day & "　"
                        ' Inserting ":" after two characters turns "0630" into "06:30". A
                        ' TresenKubun of "0" prints 美浦; any other value prints 栗東.
                        lsDate = lsDate & JVHCHanroRd.ChokyoTime.Insert(2, ":") & "　"
                        lsDate = lsDate & IIf(JVHCHanroRd.TresenKubun = "0", "美浦", "栗東")

                        'タイム調教情報登録
                        RdtData.Rows.Add("txtUma" & LiRow2.ToString("00") & "_Time" & LiRow1.ToString, lsDate)
                        'ltxt4H
                        RdtData.Rows.Add("txt4H_Uma" & LiRow2.ToString("00") & "_Time" & LiRow1.ToString, (CDbl(JVHCHanroRd.HaronTime4) / 10).ToString("#.0"))
                        'txt3H
                        RdtData.Rows.Add("txt3H_Uma" & LiRow2.ToString("00") & "_Time" & LiRow1.ToString, (CDbl(JVHCHanroRd.HaronTime3) / 10).ToString("#.0"))
                        'txt2H
                        RdtData.Rows.Add("txt2H_Uma" & LiRow2.ToString("00") & "_Time" & LiRow1.ToString, (CDbl(JVHCHanroRd.HaronTime2) / 10).ToString("#.0"))
                        'txt1H
                        RdtData.Rows.Add("txt1H_Uma" & LiRow2.ToString("00") & "_Time" & LiRow1.ToString, (CDbl(JVHCHanroRd.LapTime1) / 10).ToString("#.0"))

                        LiRow1 = LiRow1 + 1

                    'ﾚｺｰﾄﾞﾛｯｸ無し
                    Ret = mdlUmaCmn.GfnDataSelect(tclsJvData, "JV_HC_HANRO", 1, KeyHanroRd.stcIndexInfo, AmsDb.AmsDb.COMPPARE.KEY_PARTIAL_MATCH, AmsDb.AmsDb.READMODE.READ_KEY_NEXT, WrkBuff, Nothing)
                Loop
            Next
            ' When no horse produced any record, every data row is removed, including the header
            ' rows added above. The color rows stay.
            If LsRet = False Then
                'コメント位置指定
                RdtData.Rows.Clear()
                'コメント位置指定
            End If
            Return True
        Catch ex As Exception
            ' The error is logged and then rethrown. The Finally block still disposes the database
            ' object on both paths.
            GsbError(ex.ToString)
            Throw ex
        Finally
            '後始末
            tclsJvData.Dispose()
        End Try

    End Function

    ''' <summary>
    ''' データ選択チェック
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function fnChkData() As Boolean
        ' Returns True without checking anything. The catch logs through GsbError and rethrows.
        Dim alChk As New ArrayList
        Try
            Return True
        Catch ex As Exception
            '異常終了
            Call GsbError(ex.ToString)
            Throw ex
        Finally
            alChk = Nothing
        End Try
    End Function

End Class
