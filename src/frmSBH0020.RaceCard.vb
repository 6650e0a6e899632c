' Fills the vertical race card from the horse rows in MMainDtlData. It builds a heading table
' (MdtHedShutsubahyo), a data table (MdtShutsubahyo) with one column per horse slot, and per-slot
' controls in pnlTateShutsubahyoSub made by sbMakeBacyuCtrlTate. Each horse's silks image is read
' from the FUKU_IMG table by its Fukusyoku key, and the No_Image key is used when that record is
' missing or holds no image. Slots are padded to at least 18 and laid out right to left at 52
' pixels each before the grids are bound to the tables. MdgvEditFlg is set, and MMainDtlDataSetFlg
' cleared, while the rebuild runs.
Option Strict Off
Option Explicit On

Imports UmaJVData.JVData_CodeInf
Imports UmaJVData.JVData_CodeInf.M_CodeInf_Kisyu
Imports UmaJVData.JVData_CodeInf.M_CodeInf_Chokyosi
Imports UmaJVData.JVData_CodeInf.M_CodeInf_Bamei
Imports UmaJVData.JVData_CodeInf.M_CodeInf_Banusi
Imports UmaJVData.JVData_CodeInf.T_JyokenInf
Imports UmaJVData.JVData_CodeInf.M_CodeInf_Jyocd
Imports UmaJVData.JVData_CodeInf.M_CodeInf_HanroHead
Imports UmaJVData.JVData_CodeInf.T_CodeInf_ConditionalCount
Imports UmaJVData.JVData_Struct
Imports UmaJVData.JVLink_Stluct
Imports UmaJVData.JVData_IndexInf
Imports UmaJVData.JVData_IndexInf.IDX_SELECT_TYPE
Imports UmaJVData
Imports UmaJVData.JVData_Struct.BabaCond
Imports AMSDatabase.Amsdatabase
Imports AmsDb.AmsDb
Imports UmaViewNext.mdlUmaCmn
Imports AMSBase
Imports UmaViewNext.mdlMain

Partial Public Class frmSBH0020
	Inherits frmUmaBase

	' 出馬表の名前省略表示用ツールチップ
	Private MtoolTipShutsubahyo As ToolTip = Nothing

	'出馬表設定
	Private Function fnSetShutsubahyo(Optional ByVal VBackGroundMode As Boolean = False) As Boolean

		' 勝負服情報構造体
		Dim FukuImg As New JVLink_Stluct.FUKU_IMG
		' One index structure is reused for every horse, and for the No_Image fallback, so it is
		' reinitialised before each lookup.
		Dim FukuImgIdx As New JVData_IndexInf.FUKU_IMG_INDEX_0

		Dim Data_Renamed() As Byte = Nothing
		' 1-based slot number. It advances for blank rows too, so column UmaN and its controls
		' always belong to the Nth row of MMainDtlData.
		Dim iCntUma As Integer = 1
		Dim intRet As Integer

		' 勝負服レコード検索用構造体の取得
		Dim db As New AMSDatabase.Amsdatabase(clsJvnDb)

		' Number of slot columns that fit in the visible panel, capped at 18 further down.
		Dim iCntMax As Integer = 0

		Dim strUmaMeiBuff As String = ""

		' Every exit, including the early Return False on retry and a rethrown exception, passes
		' through Finally, which clears MdgvEditFlg and disposes the database object.
		Try

			' Raised for the whole rebuild. It is cleared before the normal return and again in
			' Finally.
			MdgvEditFlg = True

			' A single ToolTip is kept across rebuilds. RemoveAll drops the tips attached to the
			' previous race's name boxes.
			If MtoolTipShutsubahyo Is Nothing Then
				MtoolTipShutsubahyo = New ToolTip(components)
			Else
				MtoolTipShutsubahyo.RemoveAll()
			End If

			'見出し部データテーブル
			MdtHedShutsubahyo.Rows.Clear()
			' The heading table only ever holds the single "Hed" column, so removing index 0 once
			' empties it before "Hed" is added again.
			If MdtHedShutsubahyo.Columns.Count > 0 Then
				MdtHedShutsubahyo.Columns.RemoveAt(0)
			End If
			' 出馬表データテーブル
			MdtShutsubahyo.Rows.Clear()
			If MdtShutsubahyo.Columns.Count > 0 Then
				' The For bounds are evaluated once. Removing index 0 Count times therefore strips
				' every Uma column from the previous race.
				For cnt As Integer = 0 To MdtShutsubahyo.Columns.Count - 1
					MdtShutsubahyo.Columns.RemoveAt(0)
				Next
			End If
			'出馬表見出しテーブル設定
			MdtHedShutsubahyo.Columns.Add("Hed")

			'行設定
			For intCnt As Integer = 0 To 11
				' Both tables get 12 rows, one per heading written below. Data row indexes 0 to 11
				' line up with those headings.
				MdtHedShutsubahyo.Rows.Add()
				MdtShutsubahyo.Rows.Add()
			Next

			MMainDtlDataSetFlg = False

			'見出し部データ作成--------------------------------------------
			MdtHedShutsubahyo.Rows(0).Item("Hed") = "負担重量"
			MdtHedShutsubahyo.Rows(1).Item("Hed") = "馬体重"
			MdtHedShutsubahyo.Rows(2).Item("Hed") = "騎手"
			MdtHedShutsubahyo.Rows(3).Item("Hed") = "騎手実績"
			MdtHedShutsubahyo.Rows(4).Item("Hed") = "調教師"
			MdtHedShutsubahyo.Rows(5).Item("Hed") = "所属"
			MdtHedShutsubahyo.Rows(6).Item("Hed") = "馬主"
			MdtHedShutsubahyo.Rows(7).Item("Hed") = "生産者"
			MdtHedShutsubahyo.Rows(8).Item("Hed") = "賞金"
			MdtHedShutsubahyo.Rows(9).Item("Hed") = "総賞金"
			MdtHedShutsubahyo.Rows(10).Item("Hed") = "戦歴"
			MdtHedShutsubahyo.Rows(11).Item("Hed") = "脚質傾向"

			'出馬表データ作成--------------------------------------------
			For intCnt As Integer = 0 To Me.MMainDtlData.Rows.Count - 1

				' A row with a blank KettoNum is an empty slot. It still gets controls, made again
				' empty, and a column so slot numbers stay aligned with row positions, but its
				' cells are left unset.
				If Cmn.GfnCStr(Me.MMainDtlData.Rows(intCnt)("KettoNum").ToString().Trim()) = "" Then

					sbDeleteBacyuCtrlTate(iCntUma, pnlTateShutsubahyoSub)
					sbMakeBacyuCtrlTate(iCntUma, pnlTateShutsubahyoSub)

					'列情報ｾｯﾄ
					Me.MdtShutsubahyo.Columns.Add("Uma" & iCntUma.ToString())
					Me.MdtShutsubahyo.Columns("Uma" & iCntUma.ToString()).SetOrdinal(0)
					iCntUma = iCntUma + 1
					Continue For
				End If

				' 勝負服情報構造体作成
				FukuImg = New JVLink_Stluct.FUKU_IMG
				' Initialize clears the previous horse's key before the new Fukusyoku value is set
				' and SetIndex builds the search key.
				FukuImgIdx.Initialize()
				FukuImgIdx.Fukusyoku = CType(Me.MMainDtlData.Rows(intCnt)("Fukusyoku"), String)
				FukuImgIdx.SetIndex()

				' 勝負服情報取得
				intRet = mdlUmaCmn.GfnDataSelect(db, "FUKU_IMG", 0, FukuImgIdx.stcIndexInfo, AmsDb.AmsDb.COMPPARE.COMP_EQ, AmsDb.AmsDb.READMODE.READ_NORMAL, Data_Renamed)
				' A return of 0 is a hit, DB_KEY_NOTHING means no record for this key, and any
				' other code is only logged. The card is still built without silks.
				Select Case intRet
					Case 0
						'リトライフラグ
						Call GfnSetRetryFlag(Me, intRet)

						' When GfnSetRetryFlag reports a retry, the whole build stops and returns
						' False. The tables are then left partly filled.
						If RetryFlag = True Then
							Return False
						End If

						' 勝負服情報構造体分解
						FukuImg.SetData(Data_Renamed)

						' A record was found but carries no image bytes, so the No_Image record is
						' fetched in its place.
						If FukuImg.ImageData.Length = 0 Then
							' デフォルト(No Image)画像取込
							' 勝負服情報構造体作成
							FukuImgIdx.Initialize()
							FukuImgIdx.Fukusyoku = "No_Image"
							FukuImgIdx.SetIndex()
							' 勝負服情報取得
							intRet = mdlUmaCmn.GfnDataSelect(db, "FUKU_IMG", 0, FukuImgIdx.stcIndexInfo, AmsDb.AmsDb.COMPPARE.COMP_EQ, AmsDb.AmsDb.READMODE.READ_NORMAL, Data_Renamed)
							Select Case intRet
								Case 0
								Case AmsDb.AmsDb.DB_KEY_NOTHING
								Case Else
									Cmn.GsbOutputLogError("勝負服画像取得エラー" & intRet.ToString())
							End Select
						End If
					' No record exists for this silks key, so the No_Image record is fetched.
					Case AmsDb.AmsDb.DB_KEY_NOTHING
						'データ取得エラー(デフォルト勝負服取込)
						FukuImgIdx.Initialize()
						FukuImgIdx.Fukusyoku = "No_Image"
						FukuImgIdx.SetIndex()
						intRet = mdlUmaCmn.GfnDataSelect(db, "FUKU_IMG", 0, FukuImgIdx.stcIndexInfo, AmsDb.AmsDb.COMPPARE.COMP_EQ, AmsDb.AmsDb.READMODE.READ_NORMAL, Data_Renamed)
						Select Case intRet
							Case 0
							Case AmsDb.AmsDb.DB_KEY_NOTHING
							Case Else
								Cmn.GsbOutputLogError("勝負服画像取得エラー" & intRet.ToString())
						End Select
					Case Else
						Cmn.GsbOutputLogError("勝負服画像取得エラー" & intRet.ToString())
				End Select

				' Data_Renamed now holds either the horse's record or the No_Image record. It is
				' parsed again so FukuImg reflects the last successful read. Buffers of one byte
				' or fewer are skipped.
				If Not Data_Renamed Is Nothing AndAlso Data_Renamed.Length > 1 Then
					' 勝負服情報構造体分解
					FukuImg.SetData(Data_Renamed)
				End If

				' Controls for this slot are created before any of their Text properties are set
				' below.
				sbMakeBacyuCtrlTate(iCntUma, pnlTateShutsubahyoSub)

				'列情報ｾｯﾄ
				Me.MdtShutsubahyo.Columns.Add("Uma" & iCntUma.ToString())
				' SetOrdinal(0) puts each new column first, so the table ends up ordered UmaN down
				' to Uma1. The on-screen order is fixed later through DisplayIndex.
				Me.MdtShutsubahyo.Columns("Uma" & iCntUma.ToString()).SetOrdinal(0)

				pnlTateShutsubahyoSub.Controls("lblWakuban" & iCntUma.ToString).Text = CType(Me.MMainDtlData.Rows(intCnt)("Wakuban"), String)

				' A blank frame number leaves the frame label uncoloured. Otherwise the value is
				' converted to Integer for SetWakubanColor.
				If Me.MMainDtlData.Rows(intCnt)("Wakuban") <> "" Then
					SetWakubanColor(iCntUma, CType(Me.MMainDtlData.Rows(intCnt)("Wakuban"), Integer))
				End If

				pnlTateShutsubahyoSub.Controls("lblUmaban" & iCntUma.ToString).Text = CType(Me.MMainDtlData.Rows(intCnt)("Umaban"), String)
				pnlTateShutsubahyoSub.Controls("pnlUmaban" & iCntUma.ToString).Controls("txtUmaMei" & iCntUma.ToString).Text = fnCnvTategaki(CType(Me.MMainDtlData.Rows(intCnt)("Bamei"), String))

				strUmaMeiBuff = pnlTateShutsubahyoSub.Controls("pnlUmaban" & iCntUma.ToString).Controls("txtUmaMei" & iCntUma.ToString).Text
				' The length is checked after vertical conversion. A name over 13 characters is
				' cut to 12 plus "…", and the raw Bamei value goes into the tooltip. Example: a
				' 15-character name shows its first 12 characters and the ellipsis.
				If strUmaMeiBuff.Length > 13 Then
					Dim toolTip1 As ToolTip = MtoolTipShutsubahyo
					toolTip1.SetToolTip(pnlTateShutsubahyoSub.Controls("pnlUmaban" & iCntUma.ToString).Controls("txtUmaMei" & iCntUma.ToString), CType(Me.MMainDtlData.Rows(intCnt)("Bamei"), String))
					strUmaMeiBuff = strUmaMeiBuff.Substring(0, 12) + "…"
					pnlTateShutsubahyoSub.Controls("pnlUmaban" & iCntUma.ToString).Controls("txtUmaMei" & iCntUma.ToString).Text = strUmaMeiBuff
				End If

				pnlTateShutsubahyoSub.Controls("pnlUmaban" & iCntUma.ToString).Controls("txtSeireishoku" & iCntUma.ToString).Text = GfnGetRyaku_Sex(CType(Me.MMainDtlData.Rows(intCnt)("SexCD"), String))
				' Sex, then age, then coat colour are concatenated. An age that converts to 0,
				' including blank, adds nothing.
				pnlTateShutsubahyoSub.Controls("pnlUmaban" & iCntUma.ToString).Controls("txtSeireishoku" & iCntUma.ToString).Text += IIf(Cmn.GfnCDec(Me.MMainDtlData.Rows(intCnt)("Barei")).ToString() = "0", "", Cmn.GfnCDec(Me.MMainDtlData.Rows(intCnt)("Barei")).ToString())
				pnlTateShutsubahyoSub.Controls("pnlUmaban" & iCntUma.ToString).Controls("txtSeireishoku" & iCntUma.ToString).Text += JVData_CodeInf.GfnGetName_Keiro(CType(Me.MMainDtlData.Rows(intCnt)("KeiroCD"), String))

				pnlTateShutsubahyoSub.Controls("pnlUmaban" & iCntUma.ToString).Controls("txtChichiMei" & iCntUma.ToString).Text = fnCnvTategaki(CType(Me.MMainDtlData.Rows(intCnt)("ChichiMei"), String))

				strUmaMeiBuff = pnlTateShutsubahyoSub.Controls("pnlUmaban" & iCntUma.ToString).Controls("txtChichiMei" & iCntUma.ToString).Text
				' The sire and dam boxes use a tighter limit than the horse name: over 11
				' characters is cut to 10 plus "…", with the full name in the tooltip.
				If strUmaMeiBuff.Length > 11 Then
					Dim toolTip2 As ToolTip = MtoolTipShutsubahyo
					toolTip2.SetToolTip(pnlTateShutsubahyoSub.Controls("pnlUmaban" & iCntUma.ToString).Controls("txtChichiMei" & iCntUma.ToString), CType(Me.MMainDtlData.Rows(intCnt)("ChichiMei"), String))
					strUmaMeiBuff = strUmaMeiBuff.Substring(0, 10) + "…"
					pnlTateShutsubahyoSub.Controls("pnlUmaban" & iCntUma.ToString).Controls("txtChichiMei" & iCntUma.ToString).Text = strUmaMeiBuff
				End If

				pnlTateShutsubahyoSub.Controls("pnlUmaban" & iCntUma.ToString).Controls("txtHahaMei" & iCntUma.ToString).Text = fnCnvTategaki(CType(Me.MMainDtlData.Rows(intCnt)("HahaMei"), String))

				strUmaMeiBuff = pnlTateShutsubahyoSub.Controls("pnlUmaban" & iCntUma.ToString).Controls("txtHahaMei" & iCntUma.ToString).Text

				If strUmaMeiBuff.Length > 11 Then
					Dim toolTip3 As ToolTip = MtoolTipShutsubahyo
					toolTip3.SetToolTip(pnlTateShutsubahyoSub.Controls("pnlUmaban" & iCntUma.ToString).Controls("txtHahaMei" & iCntUma.ToString), CType(Me.MMainDtlData.Rows(intCnt)("HahaMei"), String))
					strUmaMeiBuff = strUmaMeiBuff.Substring(0, 10) + "…"
					pnlTateShutsubahyoSub.Controls("pnlUmaban" & iCntUma.ToString).Controls("txtHahaMei" & iCntUma.ToString).Text = strUmaMeiBuff
				End If

				'勝負服表示
				If Not FukuImg.ImageData Is Nothing AndAlso FukuImg.ImageData.Length <> 0 Then
					Call GfnCovImagData(FukuImg.ImageData, CType(pnlTateShutsubahyoSub.Controls("pnlUmaban" & iCntUma.ToString).Controls("picUniform" & iCntUma.ToString), PictureBox).Image)
				End If

				GsbSetLinkCursor(pnlTateShutsubahyoSub.Controls("pnlUmaban" & iCntUma.ToString), True)

				' Only the value "1" shows the blinker label. Every other value hides it, which
				' also resets a slot reused from a previous race.
				If Me.MMainDtlData.Rows(intCnt)("Blinker") = "1" Then
					pnlTateShutsubahyoSub.Controls("pnlUmaban" & iCntUma.ToString).Controls("lblBlinker" & iCntUma.ToString).Visible = True
				Else
					pnlTateShutsubahyoSub.Controls("pnlUmaban" & iCntUma.ToString).Controls("lblBlinker" & iCntUma.ToString).Visible = False
				End If

				'負担重量
				If Me.MMainDtlData.Rows(intCnt)("Futan") = "" Then
					MdtShutsubahyo.Rows(0)("Uma" & iCntUma.ToString) = ""
				Else
					' The stored weight is in tenths of a kilogram. Example: "550" becomes 55.0,
					' then "55.0kg".
					MdtShutsubahyo.Rows(0)("Uma" & iCntUma.ToString) = Format(Cmn.GfnCDec(Me.MMainDtlData.Rows(intCnt)("Futan")) / 10, "#,##0.0")
					If MdtShutsubahyo.Rows(0)("Uma" & iCntUma.ToString).ToString.Trim() <> "" Then
						MdtShutsubahyo.Rows(0)("Uma" & iCntUma.ToString) &= "kg"
					End If
				End If

				'馬体重
				If Me.MMainDtlData.Rows(intCnt)("BaTaijyu").trim() = "" Then
					MdtShutsubahyo.Rows(1)("Uma" & iCntUma.ToString) = ""
				ElseIf Me.MMainDtlData.Rows(intCnt)("BaTaijyu") = "000" Then
					MdtShutsubahyo.Rows(1)("Uma" & iCntUma.ToString) = "取消"
				ElseIf Me.MMainDtlData.Rows(intCnt)("BaTaijyu") = "999" Then
					MdtShutsubahyo.Rows(1)("Uma" & iCntUma.ToString) = "計不"
				Else
					MdtShutsubahyo.Rows(1)("Uma" & iCntUma.ToString) = Me.MMainDtlData.Rows(intCnt)("BaTaijyu")

					If Me.MMainDtlData.Rows(intCnt)("BaTaijyu").ToString().Trim() <> "" Then
						'増減符号 9は計不
						If Me.MMainDtlData.Rows(intCnt)("ZogenSa") = "999" Then
							MdtShutsubahyo.Rows(1)("Uma" & iCntUma.ToString) &= "(計不)"
						ElseIf Me.MMainDtlData.Rows(intCnt)("ZogenSa").trim() = "" Then
							MdtShutsubahyo.Rows(1)("Uma" & iCntUma.ToString) &= "(初出)"
						Else
							MdtShutsubahyo.Rows(1)("Uma" & iCntUma.ToString) &= "(" + IIf(Me.MMainDtlData.Rows(intCnt)("ZogenFugo") = "", "±", Me.MMainDtlData.Rows(intCnt)("ZogenFugo")) + Cmn.GfnCDec(Me.MMainDtlData.Rows(intCnt)("ZogenSa")).ToString() + ")"
						End If
					End If
				End If

				'騎手
				MdtShutsubahyo.Rows(2)("Uma" & iCntUma.ToString) = JVData_CodeInf.GfnGetRyakuName_Minarai(CType(Me.MMainDtlData.Rows(intCnt)("MinaraiCD"), String)) & IIf(Me.MMainDtlData.Rows(intCnt)("KisyuRyakusyo") = "", Me.MMainDtlData.Rows(intCnt)("KisyuName"), Me.MMainDtlData.Rows(intCnt)("KisyuRyakusyo"))
				MdtShutsubahyo.Rows(3)("Uma" & iCntUma.ToString) = Me.MMainDtlData.Rows(intCnt)("KisyuJisseki")

				'調教師
				MdtShutsubahyo.Rows(4)("Uma" & iCntUma.ToString) = IIf(Me.MMainDtlData.Rows(intCnt)("ChokyosiRyakusyo") = "", Me.MMainDtlData.Rows(intCnt)("ChokyosiName"), Me.MMainDtlData.Rows(intCnt)("ChokyosiRyakusyo"))
				MdtShutsubahyo.Rows(5)("Uma" & iCntUma.ToString) = JVData_CodeInf.GfnGetShotaiName_Tozai(CType(Me.MMainDtlData.Rows(intCnt)("TozaiCD"), String))
				MdtShutsubahyo.Rows(6)("Uma" & iCntUma.ToString) = Me.MMainDtlData.Rows(intCnt)("BanusiName")
				MdtShutsubahyo.Rows(7)("Uma" & iCntUma.ToString) = Me.MMainDtlData.Rows(intCnt)("BreederName")

				'賞金
				If Me.MMainDtlData.Rows(intCnt)("RuikeiSyutokuHeichi") = "" Then
					MdtShutsubahyo.Rows(8)("Uma" & iCntUma.ToString) = ""
				Else
					' The stored prize is divided by 100 and shown in 万 with at most one decimal.
					' Example: "12340" becomes "123.4万". A blank value stays blank.
					MdtShutsubahyo.Rows(8)("Uma" & iCntUma.ToString) = Format(Cmn.GfnCDec(Me.MMainDtlData.Rows(intCnt)("RuikeiSyutokuHeichi")) / 100, "#,##0.#") & "万"
				End If

				'総賞金
				If Me.MMainDtlData.Rows(intCnt)("RuikeiHonsyoHeiti") = "" Then
					MdtShutsubahyo.Rows(9)("Uma" & iCntUma.ToString) = ""
				Else
					MdtShutsubahyo.Rows(9)("Uma" & iCntUma.ToString) = Format(Cmn.GfnCDec(Me.MMainDtlData.Rows(intCnt)("RuikeiHonsyoHeiti")) / 100, "#,##0.#") & "万"
				End If

				'戦績
				MdtShutsubahyo.Rows(10)("Uma" & iCntUma.ToString) = Me.MMainDtlData.Rows(intCnt)("ClassJisseki")

				'脚質傾向
				MdtShutsubahyo.Rows(11)("Uma" & iCntUma.ToString) = Me.MMainDtlData.Rows(intCnt)("Kyakusitu")

				' Only reached for horses with data. Blank rows advance the counter in their own
				' branch above.
				iCntUma = iCntUma + 1

			Next

			'馬が18頭未満の時は18頭まで列追加（表示しない）
			For iCntUma = iCntUma To 18
				sbMakeBacyuCtrlTate(iCntUma, pnlTateShutsubahyoSub)

				'列情報ｾｯﾄ
				Me.MdtShutsubahyo.Columns.Add("Uma" & iCntUma.ToString())
				Me.MdtShutsubahyo.Columns("Uma" & iCntUma.ToString()).SetOrdinal(0)

				'配馬コントローㇽセット
				pnlTateShutsubahyoSub.Controls("lblWakuban" & iCntUma.ToString).Text = ""
				' Padding slots have their frame colour reset and their texts, silks and blinker
				' cleared. Controls left from a previous race then show nothing.
				pnlTateShutsubahyoSub.Controls("lblWakuban" & iCntUma.ToString).BackColor = SystemColors.Control
				pnlTateShutsubahyoSub.Controls("lblWakuban" & iCntUma.ToString).ForeColor = System.Drawing.Color.White

				pnlTateShutsubahyoSub.Controls("lblUmaban" & iCntUma.ToString).Text = ""
				pnlTateShutsubahyoSub.Controls("pnlUmaban" & iCntUma.ToString).Controls("txtUmaMei" & iCntUma.ToString).Text = ""

				pnlTateShutsubahyoSub.Controls("pnlUmaban" & iCntUma.ToString).Controls("txtSeireishoku" & iCntUma.ToString).Text = ""

				pnlTateShutsubahyoSub.Controls("pnlUmaban" & iCntUma.ToString).Controls("txtChichiMei" & iCntUma.ToString).Text = ""

				pnlTateShutsubahyoSub.Controls("pnlUmaban" & iCntUma.ToString).Controls("txtHahaMei" & iCntUma.ToString).Text = ""

				CType(pnlTateShutsubahyoSub.Controls("pnlUmaban" & iCntUma.ToString).Controls("picUniform" & iCntUma.ToString), PictureBox).Image = Nothing

				pnlTateShutsubahyoSub.Controls("pnlUmaban" & iCntUma.ToString).Controls("lblBlinker" & iCntUma.ToString).Visible = False

				'データセット
				MdtShutsubahyo.Rows(0)("Uma" & iCntUma.ToString) = ""
				MdtShutsubahyo.Rows(1)("Uma" & iCntUma.ToString) = ""
				MdtShutsubahyo.Rows(2)("Uma" & iCntUma.ToString) = ""
				MdtShutsubahyo.Rows(3)("Uma" & iCntUma.ToString) = ""
				MdtShutsubahyo.Rows(4)("Uma" & iCntUma.ToString) = ""
				MdtShutsubahyo.Rows(5)("Uma" & iCntUma.ToString) = ""
				MdtShutsubahyo.Rows(6)("Uma" & iCntUma.ToString) = ""
				MdtShutsubahyo.Rows(7)("Uma" & iCntUma.ToString) = ""
				MdtShutsubahyo.Rows(8)("Uma" & iCntUma.ToString) = ""
				MdtShutsubahyo.Rows(9)("Uma" & iCntUma.ToString) = ""
				MdtShutsubahyo.Rows(11)("Uma" & iCntUma.ToString) = ""

			Next

			'下部パネル
			If VBackGroundMode = False Then
				' The bottom panel is switched only when the card is built for display, not in
				' background mode.
				Call Me.ChangeBottomPanel(pnlTateShutsubahyo)
			End If

			'余分な列は削除する
			For intCnt As Integer = iCntUma To MdtShutsubahyo.Columns.Count - 1
				sbDeleteBacyuCtrlTate(intCnt, pnlTateShutsubahyoSub)
			Next

			'出走馬数設定
			Dim intWakuCnt As Integer = Me.MMainDtlData.Rows.Count

			'出走馬数設定
			If intWakuCnt < 18 Then
				intWakuCnt = 18
			End If
			'馬の頭数
			iCntMax = intWakuCnt
			' At most 18 columns are shown in the main panel. Any extra slots lie outside its
			' visible width.
			If intWakuCnt > 18 Then
				iCntMax = 18
			End If

			'メインパネル幅を18頭立てに合わせて再設定
			pnlTateShutsubahyoMain.Width = 52 * iCntMax
			' The main panel sits directly to the left of pnlUmabanHeader.
			pnlTateShutsubahyoMain.Left = pnlUmabanHeader.Left - (52 * iCntMax)

			'配馬コントローㇽのサイズ＆配馬設定
			pnlTateShutsubahyoSub.Width = 52 * intWakuCnt
			' The sub panel is aligned on its right edge. Example: with 20 slots the main panel is
			' 936 wide, the sub panel 1040 wide, and Left is -104, so slots 19 and 20 fall off the
			' left side.
			pnlTateShutsubahyoSub.Left = pnlTateShutsubahyoMain.Width - (52 * intWakuCnt)
			'配馬コントローㇽの位置変更
			For iCntUma = 1 To intWakuCnt
				' Slot N is placed at 52 × (count − N), so slot 1 is rightmost. Example: with 18
				' slots, slot 1 is at 884 and slot 18 at 0.
				pnlTateShutsubahyoSub.Controls("lblWakuban" & iCntUma.ToString).Left = 52 * (intWakuCnt - iCntUma)
				pnlTateShutsubahyoSub.Controls("lblUmaban" & iCntUma.ToString).Left = 52 * (intWakuCnt - iCntUma)
				pnlTateShutsubahyoSub.Controls("pnlUmaban" & iCntUma.ToString).Left = 52 * (intWakuCnt - iCntUma)
			Next

			'空の行があれば削除する
			For intCnt As Integer = MMainDtlData.Rows.Count - 1 To 0 Step -1

				If Cmn.GfnCStr(MMainDtlData.Rows(intCnt)("KettoNum")) = "" Then
					'レコードを削除する
					MMainDtlData.Rows.RemoveAt(intCnt)
				End If
			Next

			' Raised only once MMainDtlData holds real horses and no blank rows.
			MMainDtlDataSetFlg = True

			'出馬表グリッドコントロール設定-------------------------------------------
			' 出馬表データソース設定
			dgvTateShutsubahyo.DataSource = MdtShutsubahyo
			' 見出し部データソース設定
			dgvTateHedShutsubahyo.DataSource = MdtHedShutsubahyo

			'見出し部
			dgvTateHedShutsubahyo.Columns("Hed").Width = 50
			dgvTateHedShutsubahyo.Columns("Hed").DefaultCellStyle.ForeColor = Color.Black
			dgvTateHedShutsubahyo.Columns("Hed").DefaultCellStyle.BackColor = Color.Silver
			dgvTateHedShutsubahyo.Columns("Hed").DefaultCellStyle.SelectionForeColor = dgvTateHedShutsubahyo.Columns("Hed").DefaultCellStyle.ForeColor
			dgvTateHedShutsubahyo.Columns("Hed").DefaultCellStyle.SelectionBackColor = dgvTateHedShutsubahyo.Columns("Hed").DefaultCellStyle.BackColor

			'出馬表
			dgvTateShutsubahyo.Width = (52 * iCntMax) + 3
			dgvTateShutsubahyo.Left = pnlUmabanHeader.Left - (52 * iCntMax) - 2

			For iCntUma = 1 To intWakuCnt
				dgvTateShutsubahyo.Columns("Uma" & iCntUma.ToString).Width = 52
				' This reverses the table's column order on screen. Uma1 gets the last display
				' position, the right end, matching the slot controls above. With 18 slots, Uma18
				' is at 0 and Uma1 at 17.
				dgvTateShutsubahyo.Columns("Uma" & iCntUma.ToString).DisplayIndex = intWakuCnt - iCntUma
			Next
			If VBackGroundMode = False Then
				dgvTateShutsubahyo.Refresh()
			End If
			' Because of SetOrdinal(0), column index count − 1 is Uma1. The weight cell of horse 1
			' is therefore the one selected.
			dgvTateShutsubahyo(intWakuCnt - 1, 0).Selected = True
			dgvTateShutsubahyo.Select()

			MdgvEditFlg = False

			Return True

		Catch ex As Exception
			' The error is logged and rethrown unchanged, so the caller still sees the failure
			' after Finally has run.
			Call GsbError(ex.ToString())
			Throw ex
		Finally
			MdgvEditFlg = False
			db.Dispose()
		End Try

	End Function
End Class
