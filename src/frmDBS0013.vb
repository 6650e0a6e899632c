' Shows a horse's three-generation pedigree in fourteen labels and lets a double-click on a label
' open the related breeding-horse or lineage record. The caller assigns Ketto3Inf first.
' GfnShowFormSubMain then resets each label to its sire or dam prefix and fills the labels in
' order from the array. For each label it looks up the horse and its lineage and stores four
' comma-separated fields in the label's Tag. The double-click handler later splits that Tag to
' choose between opening a record directly and offering a jump list, while RetryFlag can stop the
' fill early.
Imports UmaJVData

Public Class frmDBS0013
    Inherits frmUmaBase
#Region "クラス変数"
    ''' <summary>
    ''' Element n is shown in the label paired with it in MsbSetKETTO3_INFO, and indices 0 to 13 are
    ''' read with no length check, so a shorter array raises an exception to the caller.
    ''' </summary>
    Private MstcKETTO3_INFO() As JVLink_Stluct.KETTO3_INFO
#End Region
    ''' <summary>
    ''' Must be assigned before GfnShowFormSubMain runs; the array reference itself is stored, so
    ''' later changes to its elements show up on the next fill.
    ''' </summary>
    Public Property Ketto3Inf() As JVLink_Stluct.KETTO3_INFO()
        Get
            Return MstcKETTO3_INFO
        End Get
        Set(ByVal Value As JVLink_Stluct.KETTO3_INFO())
            MstcKETTO3_INFO = Value
        End Set
    End Property
#Region "イベント処理"
    Private Sub lblUma_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
        Handles lblUmaF.MouseDoubleClick, lblUmaFF.MouseDoubleClick, lblUmaFM.MouseDoubleClick, lblUmaFFF.MouseDoubleClick,
                lblUmaFFM.MouseDoubleClick, lblUmaFMM.MouseDoubleClick, lblUmaFMF.MouseDoubleClick, lblUmaM.MouseDoubleClick,
                lblUmaMMM.MouseDoubleClick, lblUmaMMF.MouseDoubleClick, lblUmaMFM.MouseDoubleClick, lblUmaMFF.MouseDoubleClick,
                lblUmaMM.MouseDoubleClick, lblUmaMF.MouseDoubleClick
        '=======================================================================
        '   機能    ： ダブルクリックイベント
        '   返り値  ： なし
        '   機能説明： ジャンプ処理
        '   備考    ： なし
        '-----------------------------------------------------------------------
        '   編集履歴
        '   2010.02.22  Version 1.3.0新規
        '=======================================================================
        Dim FrmSetJumpList As New frmJumpList
        Try
            ' When GfnIsCheckWatchEvent returns True the click is ignored, though the Finally
            ' block still disposes the unused jump list form.
            If GfnIsCheckWatchEvent() = True Then Exit Sub
            Select Case e.Button
                Case MouseButtons.Left
                    Dim FlagArray() As String = Nothing
                    Dim strHansyokuNum As String = ""
                    Dim strHansyokuNum1 As String = ""
                    Dim strBamei As String = ""
                    Dim strBamei1 As String = ""
                    ' The Tag holds breeding number, horse name, lineage number and lineage name;
                    ' for example "123,Name,," splits into four fields with the last two empty, so
                    ' only strHansyokuNum is set and the breeding-horse record opens directly
                    ' below.
                    FlagArray = CType(sender, AMSControl.AMSLabel).Tag.Split(CChar(","))
                    ' Any other field count leaves all four strings empty, so nothing is opened.
                    If FlagArray.Count = 4 Then
                        strHansyokuNum = FlagArray(0)
                        strHansyokuNum1 = FlagArray(1)
                        strBamei = FlagArray(2)
                        strBamei1 = FlagArray(3)

                    End If

                    ' With both a breeding number and a lineage number the user picks between the
                    ' two records: one entry per kind goes into the list, the dialog is modal to
                    ' the owner, and the chosen kind and code are handed to the main form.
                    If strHansyokuNum <> "" AndAlso strBamei <> "" Then
                        FrmSetJumpList.GsbListDataAdd(clsMasterCom.eSyubetsu.HANSHOKUBA, strHansyokuNum1,
                                                                        strHansyokuNum, "", Nothing)
                        FrmSetJumpList.GsbListDataAdd(clsMasterCom.eSyubetsu.KEITO, strBamei1, strBamei, "", Nothing)
                        FrmSetJumpList.ShowDialog(Me.Owner)
                        ' The owner's parent form must be a frmUmaMain, otherwise DirectCast
                        ' throws and the error is reported through GsbError.
                        DirectCast(Me.Owner.ParentForm, frmUmaMain).GsbOpenFromJumpList(FrmSetJumpList.MasterSyubetu, FrmSetJumpList.MasterCode, Me.Owner, "", Nothing)
                    Else
                        If strHansyokuNum <> "" Then
                            DirectCast(Me.Owner.ParentForm, frmUmaMain).GsbOpenFromJumpList(clsMasterCom.eSyubetsu.HANSHOKUBA, strHansyokuNum, Me.Owner, "", Nothing)
                            Exit Sub
                        End If
                        If strBamei <> "" Then
                            DirectCast(Me.Owner.ParentForm, frmUmaMain).GsbOpenFromJumpList(clsMasterCom.eSyubetsu.KEITO, strBamei, Me.Owner, "", Nothing)
                            Exit Sub
                        End If
                    End If
            End Select
        Catch ex As Exception
            GsbError(ex.ToString())

        Finally
            ' Runs on every exit path, including the Exit Sub branches, so the jump list form is
            ' disposed even when it was never shown.
            FrmSetJumpList.Dispose()
            FrmSetJumpList = Nothing

        End Try
    End Sub

#End Region
#Region "フォームの初期化"
    ''' <summary>
    ''' 全体の初期化処理
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GfnShowFormSubMain() As Boolean
        '=======================================================================
        '   機能    ： 画面の初期化
        '   返り値  ： True:正常 False:再試行
        '   機能説明： なし
        '   備考    ： なし
        '-----------------------------------------------------------------------
        '   編集履歴
        '   2011.02.22  Ver1.3.2新規
        '=======================================================================
        Try
            ' Starts as success; the result turns False only when RetryFlag is still True after
            ' the fill.
            GfnShowFormSubMain = True
            '画面項目の初期化
            MsbInitForm()

            '血統情報の設定
            MsbSetKETTO3_INFO()
            If RetryFlag = True Then GfnShowFormSubMain = False

        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' 初期化
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub MsbInitForm()
        '=======================================================================
        '   機能    ： 画面項目の初期化
        '   返り値  ： なし
        '   機能説明： なし
        '   備考    ： なし
        '-----------------------------------------------------------------------
        '=======================================================================
        Try
            ' Each label is reset to its prefix alone because MfnSetDateKETTO3_INFO appends to
            ' Text, so without this a second fill would stack names after the old ones.
            lblUmaF.Text = "父："
            lblUmaM.Text = "母："

            lblUmaFF.Text = "父："
            lblUmaFM.Text = "母："

            lblUmaMF.Text = "父："
            lblUmaMM.Text = "母："

            lblUmaFFF.Text = "父："
            lblUmaFFM.Text = "母："

            lblUmaFMF.Text = "父："
            lblUmaFMM.Text = "母："

            lblUmaMFF.Text = "父："
            lblUmaMFM.Text = "母："

            lblUmaMMF.Text = "父："
            lblUmaMMM.Text = "母："

        Catch ex As Exception
            Throw ex
        End Try

    End Sub
    ''' <summary>
    ''' 血統情報の設定
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub MsbSetKETTO3_INFO()
        '=======================================================================
        '   機能    ： 血統情報の設定
        '   返り値  ： なし
        '   機能説明： なし
        '   備考    ： なし
        '-----------------------------------------------------------------------
        '   編集履歴
        '   2010.02.22  Version 1.3.0新規
        '   2011.6.20	忠実に再現
        '=======================================================================
        Try
            ' Each call returns True only when RetryFlag is set, and then the labels not yet
            ' reached keep only their prefix.
            If Me.MfnSetDateKETTO3_INFO(Me.MstcKETTO3_INFO(0), Me.lblUmaF) = True Then
                Exit Sub
            End If
            If Me.MfnSetDateKETTO3_INFO(Me.MstcKETTO3_INFO(1), Me.lblUmaM) = True Then
                Exit Sub
            End If
            If Me.MfnSetDateKETTO3_INFO(Me.MstcKETTO3_INFO(2), Me.lblUmaFF) = True Then
                Exit Sub
            End If
            If Me.MfnSetDateKETTO3_INFO(Me.MstcKETTO3_INFO(3), Me.lblUmaFM) = True Then
                Exit Sub
            End If
            If Me.MfnSetDateKETTO3_INFO(Me.MstcKETTO3_INFO(4), Me.lblUmaMF) = True Then
                Exit Sub
            End If
            If Me.MfnSetDateKETTO3_INFO(Me.MstcKETTO3_INFO(5), Me.lblUmaMM) = True Then
                Exit Sub
            End If
            If Me.MfnSetDateKETTO3_INFO(Me.MstcKETTO3_INFO(6), Me.lblUmaFFF) = True Then
                Exit Sub
            End If
            If Me.MfnSetDateKETTO3_INFO(Me.MstcKETTO3_INFO(7), Me.lblUmaFFM) = True Then
                Exit Sub
            End If
            If Me.MfnSetDateKETTO3_INFO(Me.MstcKETTO3_INFO(8), Me.lblUmaFMF) = True Then
                Exit Sub
            End If
            If Me.MfnSetDateKETTO3_INFO(Me.MstcKETTO3_INFO(9), Me.lblUmaFMM) = True Then
                Exit Sub
            End If
            If Me.MfnSetDateKETTO3_INFO(Me.MstcKETTO3_INFO(10), Me.lblUmaMFF) = True Then
                Exit Sub
            End If
            If Me.MfnSetDateKETTO3_INFO(Me.MstcKETTO3_INFO(11), Me.lblUmaMFM) = True Then
                Exit Sub
            End If
            If Me.MfnSetDateKETTO3_INFO(Me.MstcKETTO3_INFO(12), Me.lblUmaMMF) = True Then
                Exit Sub
            End If
            If Me.MfnSetDateKETTO3_INFO(Me.MstcKETTO3_INFO(13), Me.lblUmaMMM) = True Then
                Exit Sub
            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' 血統情報(3代血統表)の生成
    ''' </summary>
    ''' <param name="RstcKETTO3_INFO"></param>
    ''' <param name="RlblUma"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function MfnSetDateKETTO3_INFO(ByRef RstcKETTO3_INFO As JVLink_Stluct.KETTO3_INFO, _
                                           ByRef RlblUma As AMSControl.AMSLabel) As Boolean
        '=======================================================================
        '   機能    ： 血統情報の設定
        '   返り値  ： True:次の処理にジャンプ
        '   機能説明： なし
        '   備考    ： なし
        '-----------------------------------------------------------------------
        '   編集履歴
        '   2010.02.22  Version 1.3.0新規
        '=======================================================================
        Dim rstcKETTO As JVLink_Stluct.JV_BT_KEITO
        Dim rstcHANSYOKU As JVLink_Stluct.JV_HN_HANSYOKU
        Dim rstrBamei As String
        Dim rstrTitle(14) As String
        Try
            rstcKETTO = New JVLink_Stluct.JV_BT_KEITO
            rstcHANSYOKU = New JVLink_Stluct.JV_HN_HANSYOKU

            rstrBamei = ""
            ' Starting from an empty Tag ensures the pieces appended below always add up to
            ' exactly four comma-separated fields.
            RlblUma.Tag = ""
            '血統登録番号
            If clsMasterCom.GfnSelectJV_HN_HANSYOKU(RstcKETTO3_INFO.HansyokuNum, rstcHANSYOKU, Me) Then
                ' A breeding-horse record was found by number, so its name is used instead of the
                ' name carried in the pedigree entry.
                RlblUma.Text = RlblUma.Text + rstcHANSYOKU.Bamei.Trim.ToString()
                'タグデータに血統登録番号と馬名を表示
                RlblUma.Tag = RstcKETTO3_INFO.HansyokuNum.Trim.ToString() + "," _
                & rstcHANSYOKU.Bamei.Trim.ToString() + ","
            Else
                ' No record was found, so the entry's own name is shown, or the no-information
                ' text when that name is blank, and the first two Tag fields stay empty.
                If RstcKETTO3_INFO.Bamei.Trim.ToString = "" Then
                    RlblUma.Text = RlblUma.Text + "情報なし"
                Else
                    RlblUma.Text = RlblUma.Text + RstcKETTO3_INFO.Bamei.Trim.ToString()
                End If

                RlblUma.Tag = ",,"
                ' A retry request ends this label here, skipping the lineage lookup and the link
                ' cursor, and the True result stops MsbSetKETTO3_INFO.
                If RetryFlag = True Then Return RetryFlag
            End If

            '血統系統
            If clsMasterCom.GfnSelectJV_BT_KEITO(RstcKETTO3_INFO.HansyokuNum, rstcKETTO, Me) Then

                ' The lineage is looked up by the same breeding number and shown on a second,
                ' indented line; its number and name, with the lineage suffix, become Tag fields
                ' three and four.
                RlblUma.Text = RlblUma.Text + vbCrLf + "　 " + "〔" + rstcKETTO.KeitoName.Trim.ToString + "系" + "〕"
                ' タグデータに系統を表示
                RlblUma.Tag = RlblUma.Tag & rstcKETTO.HansyokuNum.Trim.ToString & "," &
                          rstcKETTO.KeitoName.Trim.ToString & "系"
            Else

                ' Without a lineage the extra comma still yields four fields, for example
                ' "123,Name," becomes "123,Name,,".
                RlblUma.Tag = RlblUma.Tag & ","
            End If

            'タグデータにデータがあればビューポイントに変更
            If RlblUma.Tag = ",,," Then Exit Try
            ' Reached only when at least one lookup succeeded, because both failing leaves ",,,"
            ' and Exit Try skips this; only such labels get the link cursor.
            mdlUmaCmn.GsbSetLinkCursor(RlblUma, True)
        Catch ex As Exception
            Throw ex
        Finally
            rstcKETTO = Nothing
            rstcHANSYOKU = Nothing
        End Try
        ' RetryFlag is returned, so a retry request raised on this path also stops the caller's
        ' sequence of labels.
        Return RetryFlag
    End Function
#End Region
End Class
