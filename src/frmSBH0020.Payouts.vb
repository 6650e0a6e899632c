' Fills the vertical payout panel of the race form with one race's payout record. It builds an
' index key from the race fields held on the form, reads the record through a database wrapper and
' parses it into a payout structure. It then writes each bet type's rows into labels found by name
' inside pnlTateHarai, one loop per bet type over a fixed number of rows. Section headers,
' special-payout markers and the changed horse/frame notice are set afterwards from the same
' parsed record. With no record, the method either returns early so the query can be retried, or
' hides the panel's contents and shows the no-payout label; the database wrapper is created per
' call and released in the Finally block.
Imports System.Drawing.Drawing2D
Imports AMSControl
Imports AMSBase
Imports UmaJVData

Partial Public Class frmSBH0020
    Inherits frmUmaBase

#Region "払い戻し情報設定"
    ''' <summary>
    ''' Returns True after the panel has been filled or blanked, and False only when no record was
    ''' found and the shared retry flag was raised; exceptions are logged and rethrown. Passing
    ''' VBackGroundMode as True fills the labels without calling ChangeBottomPanel, so the data can
    ''' be prepared without switching the visible bottom panel.
    ''' </summary>
    Private Function fnSetHarai(Optional ByVal VBackGroundMode As Boolean = False) As Boolean

        ' Parsed payout record; its fields are only meaningful after Initialize and SetData below
        ' have run on the text read from the database.
        Dim stJvData As New JVLink_Stluct.JV_HR_PAY
        ' Search key for the payout record, built from the race fields the form holds.
        Dim stcHaraiInfo As New JVData_IndexInf.JV_HR_PAY_INDEX_0
        Dim strJVData As String = ""
        ' Opened against clsJvnDb for this call only; the Finally block disposes it on every exit
        ' path, including the early Return False of the retry case.
        Dim dbJVData As New AMSDatabase.AMSDatabase(clsJvnDb)

        ' i, intFuku and intRen are each reused as the loop counter for several bet types, so
        ' their values carry no meaning between loops.
        Dim i As Integer
        Dim intTanMax As Integer = 0
        Dim intFuku As Integer = 0
        Dim intRen As Integer
        Dim IntRet As Integer
        ' Overwritten on every pass of the special-payout loop before it is read, so its starting
        ' value has no effect on what is shown.
        Dim blnTokubaraiFlg As Boolean = True

        Dim StrTokubaraiString As String = ""

        Dim strHenkanHenkanUma As String = ""
        Dim strHenkanWaku As String = ""
        Dim strHenkanDoWaku As String = ""

        Try

            With stcHaraiInfo

                ' Initialize runs before the fields are assigned, and SetIndex runs only after all
                ' six key fields are set, so the stcIndexInfo handed to the query reflects them.
                .Initialize()

                ' Year, MonthDay and JyoCD are copied as the form holds them; only the three
                ' numbered fields below are padded.
                .Year = MYear
                .MonthDay = MMonthDay
                .JyoCD = MJyoCD
                ' Kaiji, Nichiji and RaceNum are left-padded with "0" to two characters, so a
                ' value of "3" becomes "03"; a value already two characters or longer passes
                ' through unchanged.
                .Kaiji = MKaiji.PadLeft(2, "0"c)
                .Nichiji = MNichiji.PadLeft(2, "0"c)
                .RaceNum = MRaceNum.PadLeft(2, "0"c)

                .SetIndex()

            End With

            ' Reads the JV_HR_PAY record for the key; a return of 0 is treated as found, and the
            ' record text that SetData parses is taken from strJVData after the call. Any other
            ' return value goes to the no-data branch.
            IntRet = mdlUmaCmn.GfnDataSelect(dbJVData _
                                                                               , "JV_HR_PAY" _
                                                                               , 0 _
                                                                               , stcHaraiInfo.stcIndexInfo _
                                                                               , Nothing _
                                                                               , Nothing _
                                                                               , strJVData _
                                                                               , Nothing _
                                     )

            ' Only a zero return code reaches the parsing and filling below; every other code is
            ' handed to GfnSetRetryFlag in the Else branch.
            If IntRet = 0 Then

                With stJvData

                    ' Initialize runs before SetData, the same reset-then-fill order used for the
                    ' index structure above.
                    .Initialize()
                    .SetData(strJVData)

                    '単勝
                    For i = 0 To 2
                        ' Rows are filled only when the record header's DataKubun is "1" or "2";
                        ' for any other value every label of the row is blanked and hidden, so no
                        ' figures from an earlier race stay on screen. The test is repeated in
                        ' each pass of each loop, but its result is the same for the whole record.
                        If .head.DataKubun = "1" _
                        OrElse .head.DataKubun = "2" Then
                            ' Each of the three columns is shown or hidden on its own: a column
                            ' whose field converts to 0 is hidden but keeps the text it already
                            ' had, while its neighbours in the same row may still be shown.
                            If GfnCDec(.PayTansyo(i).Umaban.Trim) <> 0 Then
                                ' Labels are found by name in pnlTateHarai, so lblTanKumi1 to
                                ' lblTanKumi3 must exist there; the control collection returns
                                ' Nothing for an unknown name, and setting Text on it would then
                                ' fail into the Catch block.
                                Me.pnlTateHarai.Controls("lblTanKumi" & CStr(i + 1)).Text _
                                    = CStr(GfnCDec(.PayTansyo(i).Umaban))
                                Me.pnlTateHarai.Controls("lblTanKumi" & CStr(i + 1)).Visible = True
                            Else
                                Me.pnlTateHarai.Controls("lblTanKumi" & CStr(i + 1)).Visible = False
                            End If

                            If GfnCDec(.PayTansyo(i).Pay.Trim) <> 0 Then
                                ' Payout amounts get thousands separators and the yen suffix, so a
                                ' field converting to 12340 is shown as "12,340円".
                                Me.pnlTateHarai.Controls("lblTanPay" & CStr(i + 1)).Text _
                                    = GfnCDec(.PayTansyo(i).Pay).ToString("#,##0") & "円"
                                Me.pnlTateHarai.Controls("lblTanPay" & CStr(i + 1)).Visible = True
                            Else
                                Me.pnlTateHarai.Controls("lblTanPay" & CStr(i + 1)).Visible = False
                            End If

                            ' Popularity is shown as the converted number followed by "人気", so a
                            ' field converting to 3 gives "3人気".
                            If GfnCDec(.PayTansyo(i).Ninki.Trim) <> 0 Then
                                Me.pnlTateHarai.Controls("lblTanNinki" & CStr(i + 1)).Text _
                                    = CStr(GfnCDec(.PayTansyo(i).Ninki)) & "人気"
                                Me.pnlTateHarai.Controls("lblTanNinki" & CStr(i + 1)).Visible = True
                            Else
                                Me.pnlTateHarai.Controls("lblTanNinki" & CStr(i + 1)).Visible = False
                            End If
                        Else
                            ' Clearing Text here, not only hiding the label, lets the header
                            ' checks below see an empty first row for a record whose DataKubun is
                            ' neither "1" nor "2".
                            Me.pnlTateHarai.Controls("lblTanKumi" & CStr(i + 1)).Text = ""
                            Me.pnlTateHarai.Controls("lblTanPay" & CStr(i + 1)).Text = ""
                            Me.pnlTateHarai.Controls("lblTanNinki" & CStr(i + 1)).Text = ""

                            Me.pnlTateHarai.Controls("lblTanKumi" & CStr(i + 1)).Visible = False
                            Me.pnlTateHarai.Controls("lblTanPay" & CStr(i + 1)).Visible = False
                            Me.pnlTateHarai.Controls("lblTanNinki" & CStr(i + 1)).Visible = False
                        End If
                    Next

                    '複勝
                    For intFuku = 0 To 4
                        ' Place rows use five slots, lblFukuKumi1 to lblFukuKumi5, and otherwise
                        ' follow the same show, hide and blank rules as the win rows.
                        If .head.DataKubun = "1" _
                        OrElse .head.DataKubun = "2" Then
                            If GfnCDec(.PayFukusyo(intFuku).Umaban.Trim) <> 0 Then
                                Me.pnlTateHarai.Controls("lblFukuKumi" & CStr(intFuku + 1)).Text _
                                    = CStr(GfnCDec(.PayFukusyo(intFuku).Umaban))
                                Me.pnlTateHarai.Controls("lblFukuKumi" & CStr(intFuku + 1)).Visible = True
                            Else
                                Me.pnlTateHarai.Controls("lblFukuKumi" & CStr(intFuku + 1)).Visible = False
                            End If

                            If GfnCDec(.PayFukusyo(intFuku).Pay.Trim) <> 0 Then
                                Me.pnlTateHarai.Controls("lblFukuPay" & CStr(intFuku + 1)).Text _
                                    = GfnCDec(.PayFukusyo(intFuku).Pay).ToString("#,##0") & "円"
                                Me.pnlTateHarai.Controls("lblFukuPay" & CStr(intFuku + 1)).Visible = True
                            Else
                                Me.pnlTateHarai.Controls("lblFukuPay" & CStr(intFuku + 1)).Visible = False
                            End If

                            If GfnCDec(.PayFukusyo(intFuku).Ninki.Trim) <> 0 Then
                                Me.pnlTateHarai.Controls("lblFukuNinki" & CStr(intFuku + 1)).Text _
                                    = CStr(GfnCDec(.PayFukusyo(intFuku).Ninki)) & "人気"
                                Me.pnlTateHarai.Controls("lblFukuNinki" & CStr(intFuku + 1)).Visible = True
                            Else
                                Me.pnlTateHarai.Controls("lblFukuNinki" & CStr(intFuku + 1)).Visible = False
                            End If
                        Else
                            Me.pnlTateHarai.Controls("lblFukuKumi" & CStr(intFuku + 1)).Text = ""
                            Me.pnlTateHarai.Controls("lblFukuPay" & CStr(intFuku + 1)).Text = ""
                            Me.pnlTateHarai.Controls("lblFukuNinki" & CStr(intFuku + 1)).Text = ""

                            Me.pnlTateHarai.Controls("lblFukuKumi" & CStr(intFuku + 1)).Visible = False
                            Me.pnlTateHarai.Controls("lblFukuPay" & CStr(intFuku + 1)).Visible = False
                            Me.pnlTateHarai.Controls("lblFukuNinki" & CStr(intFuku + 1)).Visible = False
                        End If
                    Next

                    '枠連
                    For intRen = 0 To 2
                        If .head.DataKubun = "1" _
                        OrElse .head.DataKubun = "2" Then
                            ' The frame pair is read from Umaban, not Kumi, with one character per
                            ' frame: position 0 is the first frame and position 1 the second.
                            If GfnCDec(.PayWakuren(intRen).Umaban.Trim) <> 0 Then
                                ' Each frame is converted, space-padded to two characters and
                                ' joined with a dash, so an Umaban of "36" is shown as " 3- 6".
                                Me.pnlTateHarai.Controls("lblWakurenKumi" & CStr(intRen + 1)).Text _
                                    = GfnCDec(.PayWakuren(intRen).Umaban.Substring(0, 1)).ToString.PadLeft(2) _
                                    & "-" _
                                    & GfnCDec(.PayWakuren(intRen).Umaban.Substring(1, 1)).ToString.PadLeft(2)
                                Me.pnlTateHarai.Controls("lblWakurenKumi" & CStr(intRen + 1)).Visible = True
                            Else
                                Me.pnlTateHarai.Controls("lblWakurenKumi" & CStr(intRen + 1)).Visible = False
                            End If

                            If GfnCDec(.PayWakuren(intRen).Pay.Trim) <> 0 Then
                                Me.pnlTateHarai.Controls("lblWakurenPay" & CStr(intRen + 1)).Text _
                                    = GfnCDec(.PayWakuren(intRen).Pay).ToString("#,##0") & "円"
                                Me.pnlTateHarai.Controls("lblWakurenPay" & CStr(intRen + 1)).Visible = True
                            Else
                                Me.pnlTateHarai.Controls("lblWakurenPay" & CStr(intRen + 1)).Visible = False
                            End If

                            If GfnCDec(.PayWakuren(intRen).Ninki.Trim) <> 0 Then
                                Me.pnlTateHarai.Controls("lblWakurenNinki" & CStr(intRen + 1)).Text _
                                    = CStr(GfnCDec(.PayWakuren(intRen).Ninki)) & "人気"
                                Me.pnlTateHarai.Controls("lblWakurenNinki" & CStr(intRen + 1)).Visible = True
                            Else
                                Me.pnlTateHarai.Controls("lblWakurenNinki" & CStr(intRen + 1)).Visible = False
                            End If
                        Else
                            Me.pnlTateHarai.Controls("lblWakurenKumi" & CStr(intRen + 1)).Text = ""
                            Me.pnlTateHarai.Controls("lblWakurenPay" & CStr(intRen + 1)).Text = ""
                            Me.pnlTateHarai.Controls("lblWakurenNinki" & CStr(intRen + 1)).Text = ""

                            Me.pnlTateHarai.Controls("lblWakurenKumi" & CStr(intRen + 1)).Visible = False
                            Me.pnlTateHarai.Controls("lblWakurenPay" & CStr(intRen + 1)).Visible = False
                            Me.pnlTateHarai.Controls("lblWakurenNinki" & CStr(intRen + 1)).Visible = False
                        End If
                    Next

                    '馬連
                    For i = 0 To 2
                        If .head.DataKubun = "1" _
                        OrElse .head.DataKubun = "2" Then
                            ' Horse pairs are cut as two two-character numbers from Kumi, so a
                            ' Kumi of "0512" is shown as " 5-12"; Kumi must be at least four
                            ' characters long here or Substring throws.
                            If GfnCDec(.PayUmaren(i).Kumi.Trim) <> 0 Then
                                Me.pnlTateHarai.Controls("lblUmarenKumi" & CStr(i + 1)).Text _
                                    = GfnCDec(.PayUmaren(i).Kumi.Substring(0, 2)).ToString.PadLeft(2) _
                                    & "-" _
                                    & GfnCDec(.PayUmaren(i).Kumi.Substring(2, 2)).ToString.PadLeft(2)
                                Me.pnlTateHarai.Controls("lblUmarenKumi" & CStr(i + 1)).Visible = True
                            Else
                                Me.pnlTateHarai.Controls("lblUmarenKumi" & CStr(i + 1)).Visible = False
                            End If

                            If GfnCDec(.PayUmaren(i).Pay.Trim) <> 0 Then
                                Me.pnlTateHarai.Controls("lblUmarenPay" & CStr(i + 1)).Text _
                                    = GfnCDec(.PayUmaren(i).Pay).ToString("#,##0") & "円"
                                Me.pnlTateHarai.Controls("lblUmarenPay" & CStr(i + 1)).Visible = True
                            Else
                                Me.pnlTateHarai.Controls("lblUmarenPay" & CStr(i + 1)).Visible = False
                            End If

                            If GfnCDec(.PayUmaren(i).Ninki.Trim) <> 0 Then
                                Me.pnlTateHarai.Controls("lblUmarenNinki" & CStr(i + 1)).Text _
                                    = CStr(GfnCDec(.PayUmaren(i).Ninki)) & "人気"
                                Me.pnlTateHarai.Controls("lblUmarenNinki" & CStr(i + 1)).Visible = True
                            Else
                                Me.pnlTateHarai.Controls("lblUmarenNinki" & CStr(i + 1)).Visible = False
                            End If
                        Else
                            Me.pnlTateHarai.Controls("lblUmarenKumi" & CStr(i + 1)).Text = ""
                            Me.pnlTateHarai.Controls("lblUmarenPay" & CStr(i + 1)).Text = ""
                            Me.pnlTateHarai.Controls("lblUmarenNinki" & CStr(i + 1)).Text = ""

                            Me.pnlTateHarai.Controls("lblUmarenKumi" & CStr(i + 1)).Visible = False
                            Me.pnlTateHarai.Controls("lblUmarenPay" & CStr(i + 1)).Visible = False
                            Me.pnlTateHarai.Controls("lblUmarenNinki" & CStr(i + 1)).Visible = False
                        End If
                    Next

                    'ワイド
                    For intFuku = 0 To 6
                        ' Wide uses seven slots, lblWideKumi1 to lblWideKumi7, reusing intFuku as
                        ' its counter; the pair is formatted the same way as the quinella pair.
                        If .head.DataKubun = "1" _
                        OrElse .head.DataKubun = "2" Then
                            If GfnCDec(.PayWide(intFuku).Kumi.Trim) <> 0 Then
                                Me.pnlTateHarai.Controls("lblWideKumi" & CStr(intFuku + 1)).Text _
                                    = GfnCDec(.PayWide(intFuku).Kumi.Substring(0, 2)).ToString.PadLeft(2) _
                                    & "-" _
                                    & GfnCDec(.PayWide(intFuku).Kumi.Substring(2, 2)).ToString.PadLeft(2)
                                Me.pnlTateHarai.Controls("lblWideKumi" & CStr(intFuku + 1)).Visible = True
                            Else
                                Me.pnlTateHarai.Controls("lblWideKumi" & CStr(intFuku + 1)).Visible = False
                            End If

                            If GfnCDec(.PayWide(intFuku).Pay.Trim) <> 0 Then
                                Me.pnlTateHarai.Controls("lblWidePay" & CStr(intFuku + 1)).Text _
                                    = GfnCDec(.PayWide(intFuku).Pay).ToString("#,##0") & "円"
                                Me.pnlTateHarai.Controls("lblWidePay" & CStr(intFuku + 1)).Visible = True
                            Else
                                Me.pnlTateHarai.Controls("lblWidePay" & CStr(intFuku + 1)).Visible = False
                            End If

                            If GfnCDec(.PayWide(intFuku).Ninki.Trim) <> 0 Then
                                Me.pnlTateHarai.Controls("lblWideNinki" & CStr(intFuku + 1)).Text _
                                    = CStr(GfnCDec(.PayWide(intFuku).Ninki)) & "人気"
                                Me.pnlTateHarai.Controls("lblWideNinki" & CStr(intFuku + 1)).Visible = True
                            Else
                                Me.pnlTateHarai.Controls("lblWideNinki" & CStr(intFuku + 1)).Visible = False
                            End If
                        Else
                            Me.pnlTateHarai.Controls("lblWideKumi" & CStr(intFuku + 1)).Text = ""
                            Me.pnlTateHarai.Controls("lblWidePay" & CStr(intFuku + 1)).Text = ""
                            Me.pnlTateHarai.Controls("lblWideNinki" & CStr(intFuku + 1)).Text = ""

                            Me.pnlTateHarai.Controls("lblWideKumi" & CStr(intFuku + 1)).Visible = False
                            Me.pnlTateHarai.Controls("lblWidePay" & CStr(intFuku + 1)).Visible = False
                            Me.pnlTateHarai.Controls("lblWideNinki" & CStr(intFuku + 1)).Visible = False
                        End If
                    Next

                    '馬単
                    For i = 0 To 5
                        ' Exacta uses six slots, and the two numbers are shown in the order they
                        ' appear in Kumi.
                        If .head.DataKubun = "1" _
                        OrElse .head.DataKubun = "2" Then
                            If GfnCDec(.PayUmatan(i).Kumi.Trim) <> 0 Then
                                Me.pnlTateHarai.Controls("lblUmatanKumi" & CStr(i + 1)).Text _
                                    = GfnCDec(.PayUmatan(i).Kumi.Substring(0, 2)).ToString.PadLeft(2) _
                                    & "-" _
                                    & GfnCDec(.PayUmatan(i).Kumi.Substring(2, 2)).ToString.PadLeft(2)
                                Me.pnlTateHarai.Controls("lblUmatanKumi" & CStr(i + 1)).Visible = True
                            Else
                                Me.pnlTateHarai.Controls("lblUmatanKumi" & CStr(i + 1)).Visible = False
                            End If

                            If GfnCDec(.PayUmatan(i).Pay.Trim) <> 0 Then
                                Me.pnlTateHarai.Controls("lblUmatanPay" & CStr(i + 1)).Text _
                                    = GfnCDec(.PayUmatan(i).Pay).ToString("#,##0") & "円"
                                Me.pnlTateHarai.Controls("lblUmatanPay" & CStr(i + 1)).Visible = True
                            Else
                                Me.pnlTateHarai.Controls("lblUmatanPay" & CStr(i + 1)).Visible = False
                            End If

                            If GfnCDec(.PayUmatan(i).Ninki.Trim) <> 0 Then
                                Me.pnlTateHarai.Controls("lblUmatanNinki" & CStr(i + 1)).Text _
                                    = CStr(GfnCDec(.PayUmatan(i).Ninki)) & "人気"
                                Me.pnlTateHarai.Controls("lblUmatanNinki" & CStr(i + 1)).Visible = True
                            Else
                                Me.pnlTateHarai.Controls("lblUmatanNinki" & CStr(i + 1)).Visible = False
                            End If
                        Else
                            Me.pnlTateHarai.Controls("lblUmatanKumi" & CStr(i + 1)).Text = ""
                            Me.pnlTateHarai.Controls("lblUmatanPay" & CStr(i + 1)).Text = ""
                            Me.pnlTateHarai.Controls("lblUmatanNinki" & CStr(i + 1)).Text = ""

                            Me.pnlTateHarai.Controls("lblUmatanKumi" & CStr(i + 1)).Visible = False
                            Me.pnlTateHarai.Controls("lblUmatanPay" & CStr(i + 1)).Visible = False
                            Me.pnlTateHarai.Controls("lblUmatanNinki" & CStr(i + 1)).Visible = False
                        End If
                    Next

                    '３連複
                    For intRen = 0 To 2
                        ' Trio uses three slots, each with a three-number combination.
                        If .head.DataKubun = "1" _
                        OrElse .head.DataKubun = "2" Then
                            If GfnCDec(.PaySanrenpuku(intRen).Kumi.Trim) <> 0 Then
                                ' Three two-character horse numbers are cut from positions 0, 2
                                ' and 4 of Kumi, so "010507" is shown as " 1- 5- 7"; Kumi must be
                                ' at least six characters long here.
                                Me.pnlTateHarai.Controls("lbl3RenFukuKumi" & CStr(intRen + 1)).Text _
                                    = GfnCDec(.PaySanrenpuku(intRen).Kumi.Substring(0, 2)).ToString.PadLeft(2) _
                                    & "-" _
                                    & GfnCDec(.PaySanrenpuku(intRen).Kumi.Substring(2, 2)).ToString.PadLeft(2) _
                                    & "-" _
                                    & GfnCDec(.PaySanrenpuku(intRen).Kumi.Substring(4, 2)).ToString.PadLeft(2)
                                Me.pnlTateHarai.Controls("lbl3RenFukuKumi" & CStr(intRen + 1)).Visible = True
                            Else
                                Me.pnlTateHarai.Controls("lbl3RenFukuKumi" & CStr(intRen + 1)).Visible = False
                            End If

                            If GfnCDec(.PaySanrenpuku(intRen).Pay.Trim) <> 0 Then
                                Me.pnlTateHarai.Controls("lbl3RenFukuPay" & CStr(intRen + 1)).Text _
                                    = GfnCDec(.PaySanrenpuku(intRen).Pay).ToString("#,##0") & "円"
                                Me.pnlTateHarai.Controls("lbl3RenFukuPay" & CStr(intRen + 1)).Visible = True
                            Else
                                Me.pnlTateHarai.Controls("lbl3RenFukuPay" & CStr(intRen + 1)).Visible = False
                            End If

                            If GfnCDec(.PaySanrenpuku(intRen).Ninki.Trim) <> 0 Then
                                Me.pnlTateHarai.Controls("lbl3RenFukuNinki" & CStr(intRen + 1)).Text _
                                    = CStr(GfnCDec(.PaySanrenpuku(intRen).Ninki)) & "人気"
                                Me.pnlTateHarai.Controls("lbl3RenFukuNinki" & CStr(intRen + 1)).Visible = True
                            Else
                                Me.pnlTateHarai.Controls("lbl3RenFukuNinki" & CStr(intRen + 1)).Visible = False
                            End If
                        Else
                            Me.pnlTateHarai.Controls("lbl3RenFukuKumi" & CStr(intRen + 1)).Text = ""
                            Me.pnlTateHarai.Controls("lbl3RenFukuPay" & CStr(intRen + 1)).Text = ""
                            Me.pnlTateHarai.Controls("lbl3RenFukuNinki" & CStr(intRen + 1)).Text = ""

                            Me.pnlTateHarai.Controls("lbl3RenFukuKumi" & CStr(intRen + 1)).Visible = False
                            Me.pnlTateHarai.Controls("lbl3RenFukuPay" & CStr(intRen + 1)).Visible = False
                            Me.pnlTateHarai.Controls("lbl3RenFukuNinki" & CStr(intRen + 1)).Visible = False
                        End If
                    Next

                    '３連単
                    For intRen = 0 To 5
                        ' Trifecta uses six slots with the same three-number layout as the trio
                        ' rows.
                        If .head.DataKubun = "1" _
                        OrElse .head.DataKubun = "2" Then
                            If GfnCDec(.PaySanrentan(intRen).Kumi.Trim) <> 0 Then
                                Me.pnlTateHarai.Controls("lbl3RenTanKumi" & CStr(intRen + 1)).Text _
                                    = GfnCDec(.PaySanrentan(intRen).Kumi.Substring(0, 2)).ToString.PadLeft(2) _
                                    & "-" _
                                    & GfnCDec(.PaySanrentan(intRen).Kumi.Substring(2, 2)).ToString.PadLeft(2) _
                                    & "-" _
                                    & GfnCDec(.PaySanrentan(intRen).Kumi.Substring(4, 2)).ToString.PadLeft(2)
                                Me.pnlTateHarai.Controls("lbl3RenTanKumi" & CStr(intRen + 1)).Visible = True
                            Else
                                Me.pnlTateHarai.Controls("lbl3RenTanKumi" & CStr(intRen + 1)).Visible = False
                            End If

                            If GfnCDec(.PaySanrentan(intRen).Pay.Trim) <> 0 Then
                                Me.pnlTateHarai.Controls("lbl3RenTanPay" & CStr(intRen + 1)).Text _
                                    = GfnCDec(.PaySanrentan(intRen).Pay).ToString("#,##0") & "円"
                                Me.pnlTateHarai.Controls("lbl3RenTanPay" & CStr(intRen + 1)).Visible = True
                            Else
                                Me.pnlTateHarai.Controls("lbl3RenTanPay" & CStr(intRen + 1)).Visible = False
                            End If

                            If GfnCDec(.PaySanrentan(intRen).Ninki.Trim) <> 0 Then
                                Me.pnlTateHarai.Controls("lbl3RenTanNinki" & CStr(intRen + 1)).Text _
                                    = CStr(GfnCDec(.PaySanrentan(intRen).Ninki)) & "人気"
                                Me.pnlTateHarai.Controls("lbl3RenTanNinki" & CStr(intRen + 1)).Visible = True
                            Else
                                Me.pnlTateHarai.Controls("lbl3RenTanNinki" & CStr(intRen + 1)).Visible = False
                            End If
                        Else
                            Me.pnlTateHarai.Controls("lbl3RenTanKumi" & CStr(intRen + 1)).Text = ""
                            Me.pnlTateHarai.Controls("lbl3RenTanPay" & CStr(intRen + 1)).Text = ""
                            Me.pnlTateHarai.Controls("lbl3RenTanNinki" & CStr(intRen + 1)).Text = ""

                            Me.pnlTateHarai.Controls("lbl3RenTanKumi" & CStr(intRen + 1)).Visible = False
                            Me.pnlTateHarai.Controls("lbl3RenTanPay" & CStr(intRen + 1)).Visible = False
                            Me.pnlTateHarai.Controls("lbl3RenTanNinki" & CStr(intRen + 1)).Visible = False
                        End If
                    Next

                    ' Each header follows its first row, not its Visible state. Text is blanked
                    ' only in the DataKubun branch above, so the header is also hidden when the
                    ' first row's field converts to 0.
                    If Me.lblTanKumi1.Text.Trim = "" OrElse GfnCDec(.PayTansyo(0).Umaban.Trim) = 0 Then
                        lblTanHeader.Visible = False
                    Else
                        lblTanHeader.Visible = True
                    End If

                    If Me.lblFukuKumi1.Text.Trim = "" OrElse GfnCDec(.PayFukusyo(0).Umaban.Trim) = 0 Then
                        lblFukuHeader.Visible = False
                    Else
                        lblFukuHeader.Visible = True
                    End If

                    ' The frame pair header tests Umaban while the pair and trio headers test
                    ' Kumi, matching the field each loop above displays in its first row.
                    If Me.lblWakurenKumi1.Text.Trim = "" OrElse GfnCDec(.PayWakuren(0).Umaban.Trim) = 0 Then
                        lblWakurenHeader.Visible = False
                    Else
                        lblWakurenHeader.Visible = True
                    End If

                    If Me.lblUmarenKumi1.Text.Trim = "" OrElse GfnCDec(.PayUmaren(0).Kumi.Trim) = 0 Then
                        lblUmarenHeader.Visible = False
                    Else
                        lblUmarenHeader.Visible = True
                    End If

                    If Me.lblWideKumi1.Text.Trim = "" OrElse GfnCDec(.PayWide(0).Kumi.Trim) = 0 Then
                        lblWideHeader.Visible = False
                    Else
                        lblWideHeader.Visible = True
                    End If

                    If Me.lblUmatanKumi1.Text.Trim = "" OrElse GfnCDec(.PayUmatan(0).Kumi.Trim) = 0 Then
                        lblUmatanHeader.Visible = False
                    Else
                        lblUmatanHeader.Visible = True
                    End If

                    If Me.lbl3RenFukuKumi1.Text.Trim = "" OrElse GfnCDec(.PaySanrenpuku(0).Kumi.Trim) = 0 Then
                        lbl3RenFukuHeader.Visible = False
                    Else
                        lbl3RenFukuHeader.Visible = True
                    End If

                    If Me.lbl3RenTanKumi1.Text.Trim = "" OrElse GfnCDec(.PaySanrentan(0).Kumi.Trim) = 0 Then
                        lbl3RenTanHeader.Visible = False
                    Else
                        lbl3RenTanHeader.Visible = True
                    End If

                    '特払い、不成立
                    For i = 0 To 8

                        ' TokubaraiFlag and FuseirituFlag are read as nine parallel entries, one
                        ' per bet-type index; both the flag and the text are reset on each pass,
                        ' so one index never inherits another's marker.
                        If .TokubaraiFlag(i) = "1" Then
                            blnTokubaraiFlg = True
                            StrTokubaraiString = "特払い"
                        Else
                            blnTokubaraiFlg = False
                            StrTokubaraiString = ""
                        End If

                        ' Checked after the special-payout flag, so when both flags are "1" the
                        ' marker reads "不成立".
                        If .FuseirituFlag(i) = "1" Then
                            blnTokubaraiFlg = True
                            StrTokubaraiString = "不成立"
                        End If

                        ' Index order is win, place, frame pair, quinella and wide at 0 to 4, then
                        ' exacta, trio and trifecta at 6, 7 and 8; index 5 has no case, so its
                        ' flags are read but nothing is shown for it.
                        Select Case i

                            Case 0
                                lblTanTokusyu.Visible = blnTokubaraiFlg
                                lblTanTokusyu.Text = StrTokubaraiString
                            Case 1
                                lblFukuTokusyu.Visible = blnTokubaraiFlg
                                lblFukuTokusyu.Text = StrTokubaraiString
                            Case 2
                                lblWakurenTokusyu.Visible = blnTokubaraiFlg
                                lblWakurenTokusyu.Text = StrTokubaraiString
                            Case 3
                                lblUmarenTokusyu.Visible = blnTokubaraiFlg
                                lblUmarenTokusyu.Text = StrTokubaraiString
                            Case 4
                                lblWideTokusyu.Visible = blnTokubaraiFlg
                                lblWideTokusyu.Text = StrTokubaraiString
                            Case 6
                                lblUmatanTokusyu.Visible = blnTokubaraiFlg
                                lblUmatanTokusyu.Text = StrTokubaraiString
                            Case 7
                                lbl3RenFukuTokusyu.Visible = blnTokubaraiFlg
                                lbl3RenFukuTokusyu.Text = StrTokubaraiString
                            Case 8
                                lbl3RenTanTokusyu.Visible = blnTokubaraiFlg
                                lbl3RenTanTokusyu.Text = StrTokubaraiString
                        End Select
                    Next

                    '変換、同枠、枠番
                    If .HenkanFlag.Contains("1") Then
                        ' The three lists are built only when HenkanFlag contains a "1"; otherwise
                        ' they stay empty and the notice below is hidden.
                        For i = 0 To 27
                            ' Horse entries cover numbers 1 to 28 at indexes 0 to 27; the first
                            ' hit adds the "馬番 " prefix and later hits are appended after commas,
                            ' so hits at indexes 2 and 6 give "馬番 3,7".
                            If .HenkanUma(i) = "1" Then
                                If strHenkanHenkanUma = "" Then
                                    strHenkanHenkanUma = "馬番 " & (i + 1).ToString
                                Else
                                    strHenkanHenkanUma = strHenkanHenkanUma & "," & (i + 1).ToString
                                End If
                            End If
                        Next
                        ' Frame and same-frame flags share one loop over eight frames, and each
                        ' list gets its own prefix on its first hit, so frame hits at indexes 0
                        ' and 4 give "枠番 1,5".
                        For i = 0 To 7
                            If .HenkanWaku(i) = "1" Then
                                If strHenkanWaku = "" Then
                                    strHenkanWaku = strHenkanWaku & "枠番 " & (i + 1).ToString
                                Else
                                    strHenkanWaku = strHenkanWaku & "," & (i + 1).ToString
                                End If
                            End If
                            If .HenkanDoWaku(i) = "1" Then
                                If strHenkanDoWaku = "" Then
                                    strHenkanDoWaku = strHenkanDoWaku & "同枠 " & (i + 1).ToString
                                Else
                                    strHenkanDoWaku = strHenkanDoWaku & "," & (i + 1).ToString
                                End If
                            End If
                        Next

                    End If

                    ' The notice and its header are shown only when at least one of the three
                    ' lists has an entry.
                    If strHenkanHenkanUma = "" AndAlso strHenkanWaku = "" AndAlso strHenkanDoWaku = "" Then
                        lblHenkan.Visible = False
                        lblHenkanHeader.Visible = False
                    Else
                        lblHenkan.Visible = True
                        lblHenkanHeader.Visible = True
                        ' Each part is followed by one space whether or not it is empty, so a
                        ' record with only horse entries gives "馬番 3,7" followed by three spaces.
                        lblHenkan.Text = IIf(strHenkanHenkanUma = "", "", strHenkanHenkanUma) & " "
                        lblHenkan.Text &= IIf(strHenkanWaku = "", "", strHenkanWaku) & " "
                        lblHenkan.Text &= IIf(strHenkanDoWaku = "", "", strHenkanDoWaku) & " "
                    End If

                    ' The no-payout label uses the same test as the win header, so it appears
                    ' exactly when that header is hidden, including when the record was found but
                    ' its first win row is empty.
                    If Me.lblTanKumi1.Text.Trim = "" OrElse GfnCDec(.PayTansyo(0).Umaban.Trim) = 0 Then
                        lblHaraiJohoNashi.Visible = True
                    Else
                        lblHaraiJohoNashi.Visible = False
                    End If
                End With
            Else
                'データ無し
                GfnSetRetryFlag(Me, IntRet)

                ' GfnSetRetryFlag runs first so that RetryFlag reflects this query's return code;
                ' when it is raised the method returns False and leaves the panel, the redraw and
                ' the panel switch untouched.
                If RetryFlag Then
                    Return False
                End If

                ' Every control directly inside pnlTateHarai is hidden, covering the row labels
                ' and any headers, markers or notice placed in that panel.
                For Each ctl As Windows.Forms.Control In Me.pnlTateHarai.Controls
                    ctl.Visible = False
                Next
                ' Set after the loop so the no-payout label stays visible even if it is one of the
                ' panel's own controls.
                Me.lblHaraiJohoNashi.Visible = True
            End If

            'パネルを再描画
            pnlTateShutsubahyoMain.Refresh()

            ' Reached from both the filled path and the no-data path; only the retry case skips
            ' the redraw, the focus and the panel switch.
            pnlTateHarai.Select()

            ' In background mode the labels are filled but ChangeBottomPanel is not called, so the
            ' bottom panel currently in front stays as it is.
            If Not VBackGroundMode Then
                ChangeBottomPanel(pnlTateHarai)
            End If

            ' True here also covers the no-data case in which the panel was blanked and the
            ' no-payout label shown.
            Return (True)

        Catch oExcept As System.Exception

            ' The full exception text goes to GsbError before the exception is thrown on to the
            ' caller, so a False return never signals an error.
            Call GsbError(oExcept.ToString)

            Throw oExcept

        Finally
            ' Runs on the normal return, on the retry return and after the rethrow, so the wrapper
            ' is released on every path.
            dbJVData.Dispose()
        End Try

    End Function

#End Region


End Class
