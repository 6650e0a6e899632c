' Shared helpers for a WinForms horse-racing viewer: two module-level database objects, search and
' startup settings loaded by GfnGetConfigData, lookup tables for combo boxes, and formatters that
' turn raw record codes and dates into display text. Screens are switched by embedding child forms
' into Panel2 of a SplitContainer on the parent form. GfnCheckFrmTransition tests whether a form
' with a given Name is already there, and GsbMainFrmTransition or GsPanelFrmTransition either add
' the form or bring the existing one forward. Database reads go through GfnDataSelect, which first
' waits through GfnSetRetryFlag while the watch-event check reports activity, then accepts a fixed
' set of status codes and requests application exit on any other. GsbGetJpnGradeData must run
' before GfnChkJapanGrade, because it fills the year list and the exception table that the grade
' check reads.
Imports System.ComponentModel
Imports System.Runtime.InteropServices
Imports System.Text.RegularExpressions
Imports UmaJVData

Public Module mdlUmaCmn

    'DBクラス
    Private MclsJvnDb As New AMSDatabase.AMSDatabase
    ''' <summary>
    ''' A separate instance from clsUmaDb. GfnGetConfigData writes the configured storage folder
    ''' into its FolderPath, so reads through this object should come after that call. The module
    ''' creates its own instance at load, so the setter matters only when a caller swaps in another
    ''' object.
    ''' </summary>
    Public Property clsJvnDb() As AMSDatabase.AMSDatabase
        Get
            Return MclsJvnDb
        End Get
        Set(ByVal value As AMSDatabase.AMSDatabase)
            MclsJvnDb = value
        End Set
    End Property

    ''' <summary>
    ''' Backing instance for clsUmaDb. GfnGetConfigData reads every setting through it, so it must
    ''' be set up before that call.
    ''' </summary>
    Private MclsUmaDb As New AMSDatabase.AMSDatabase
    Public Property clsUmaDb() As AMSDatabase.AMSDatabase
        Get
            Return MclsUmaDb
        End Get
        Set(ByVal value As AMSDatabase.AMSDatabase)
            MclsUmaDb = value
        End Set
    End Property

    '検索条件（種別）
    Private MintRaceShubetsu As Int32

    '検索条件（種別）
    Public Property RaceShubetsu() As Int32
        Get
            ' Set to 1 by GfnGetConfigData before the stored value is read, and replaced only when
            ' a stored value exists.
            Return MintRaceShubetsu
        End Get
        Set(ByVal value As Int32)
            MintRaceShubetsu = value
        End Set
    End Property

    '検索条件（競馬場）
    Private MintKeibajo As Int32

    '検索条件（競馬場）
    Public Property Keibajo() As Int32
        Get
            Return MintKeibajo
        End Get
        Set(ByVal value As Int32)
            MintKeibajo = value
        End Set
    End Property

    '検索条件（並び順）
    Private MintSearchSort As Int32

    '検索条件（並び順）
    Public Property SearchSort() As Int32
        Get
            Return MintSearchSort
        End Get
        Set(ByVal value As Int32)
            MintSearchSort = value
        End Set
    End Property

    ''国際交流グレード　取得リスト
    Private MdtJpnGrade As New DataTable
    ''国際交流グレード　取得リスト
    Public Property dtJapanGrade() As DataTable
        Get
            ' Holds the first table that GsbGetJpnGradeData reads from International.xml.
            ' GfnChkJapanGrade filters its rows by the columns nen and num, so any replacement
            ' table needs both columns.
            Return MdtJpnGrade
        End Get
        Set(ByVal value As DataTable)
            MdtJpnGrade = value
        End Set
    End Property

    'グレード表示年度
    Private MaryJpnGradeYear As String()

    'JRAVANDBフォルダ
    Private MstrJRAVANDBFolder As String

    'JRAVANDBフォルダ
    Public Property JRAVANDBFolder() As String
        Get
            ' GfnGetConfigData sets this to the stored folder path, or to an empty string when
            ' none is stored.
            Return MstrJRAVANDBFolder
        End Get
        Set(ByVal value As String)
            MstrJRAVANDBFolder = value
        End Set
    End Property

    '速報自動受信起動有無
    Private MblnWatchEvent As Boolean

    '速報自動受信起動有無
    Public Property WatchEvent() As Boolean
        Get
            ' Apart from being a setting, this flag gates GfnSetRetryFlag(String): when it is
            ' False, database reads never wait for the watch-event check.
            Return MblnWatchEvent
        End Get
        Set(ByVal value As Boolean)
            MblnWatchEvent = value
        End Set
    End Property

    '起動時表示画面
    Private MintInitDispForm As Integer

    '起動時表示画面
    Public Property InitDispForm() As Integer
        Get
            ' Defaults to 1 in GfnGetConfigData when no stored value exists.
            Return MintInitDispForm
        End Get
        Set(ByVal value As Integer)
            MintInitDispForm = value
        End Set
    End Property
    ''' <summary>
    ''' ANSI entry point of the Win32 LoadImage; the handles and flags are passed as 32-bit
    ''' integers, as declared here.
    ''' </summary>
    Public Declare Function LoadImage Lib "user32" Alias "LoadImageA" _
        (ByVal hInst As Integer, ByVal lpsz As String, _
        ByVal un1 As Integer, ByVal n1 As Integer, _
        ByVal n2 As Integer, ByVal un2 As Integer) As Integer

    ''' <summary>
    ''' Point layout embedded in MSG. Sequential layout keeps the fields in declared order for
    ''' marshalling.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential)> _
                Public Structure POINTAPI
        Public x As Integer
        Public y As Integer
    End Structure
    ' メッセージ(この他にもいろいろ)  
    Private WM_PAINT As Int32 = &HF
    ' PeekMessage関数の最後の引数 (変換して表示します)
    Private Enum PeekMsgOption As Int32
        ''' <summary>
        ''' GsbCallWM_PAINT passes PM_REMOVE, so a peeked paint message is taken off the queue
        ''' before it is dispatched.
        ''' </summary>
        PM_NOREMOVE = &H0
        PM_REMOVE = &H1
    End Enum

    ''' <summary>
    ''' Buffer filled by PeekMessage and handed unchanged to DispatchMessage in GsbCallWM_PAINT. The
    ''' field order must stay as it is, because the structure is marshalled sequentially.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential)> _
         Public Structure MSG
        Public HWnd As Int32
        Public Msg As Int32
        Public WParam As Int32
        Public LParam As Int32
        Public Time As Int32
        Public Pt As POINTAPI
    End Structure


    ''' <summary>
    ''' リンクカーソル
    ''' </summary>
    ''' <remarks>
    ''' 
    ''' </remarks>
    Public GcurLink As New Cursor(My.Resources.LinkCur.Handle)

    ''' <summary>
    ''' リンクカーソルコピー
    ''' </summary>
    ''' <remarks>
    ''' 
    ''' </remarks>
    Public GcurCopyLink As New Cursor(GcurLink.CopyHandle)

    ''' <summary>
    ''' シリアルアクセスのイベントエラーフラグ
    ''' </summary>
    ''' <remarks>
    ''' 
    ''' </remarks>
    Public GblnEvent_Flag As Boolean = False

    ''' <summary>
    ''' フォームの操作チェック
    ''' </summary>
    ''' <param name="VobjForm">操作するフォームクラス</param>
    ''' <param name="VstrControlNm">操作するコントロール名称</param>
    ''' <param name="RobjControl">操作するコントロールクラス（参照渡し）</param>
    ''' <returns>TRUE:取得成功、FALSE:取得失敗</returns>
    ''' <remarks>
    ''' フォームの操作チェックを行う。
    '''  【返値】 
    '''  TRUE :  取得値は返値（参照）に設定される
    '''  FALSE:  取得失敗。
    ''' </remarks>
    Public Function GfnGetFromControlItem(VobjForm As Form, VstrControlNm As String, ByRef RobjControl As Control) As Boolean
        ' Clears the output before searching, so on a miss the caller sees Nothing rather than a
        ' previous value. The search itself is the recursive MblnGetControlItem, starting at the
        ' form.
        Try
            GfnGetFromControlItem = False
            RobjControl = Nothing

            GfnGetFromControlItem = MblnGetControlItem(VobjForm, VstrControlNm, RobjControl)

        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' フォーム内のコントロール取得（再帰処理）
    ''' </summary>
    ''' <param name="VobjControl">フォームクラス</param>
    ''' <param name="VstrControlNm">取得するコントロール</param>
    ''' <param name="RobjControl">取得したコントロール</param>
    ''' <returns>True:取得成功/False:取得失敗</returns>
    ''' <remarks></remarks>
    Private Function MblnGetControlItem(VobjControl As Control _
                                            , VstrControlNm As String _
                                            , ByRef RobjControl As Control _
                                            ) As Boolean
        ' Depth-first search by exact Name. On error the exception is logged and False is
        ' returned, so a failure looks like a miss to GfnGetFromControlItem.
        Try
            '戻り値
            MblnGetControlItem = False

            ' Children are visited in collection order, and the subtree of each child that does
            ' not match is searched before the next sibling is visited.
            For Each objChild As Control In VobjControl.Controls
                ' 名前を比較する。
                If objChild.Name = VstrControlNm Then
                    RobjControl = objChild
                    MblnGetControlItem = True
                End If

                ' When a nested search has already set the result to True, the loop leaves at this
                ' check on its next pass.
                If MblnGetControlItem Then
                    'データが有った場合は終了
                    Exit For

                ElseIf objChild.Controls.Count > 0 Then

                    ' 子コントロールがあるなら再帰呼び出す。
                    MblnGetControlItem = MblnGetControlItem(objChild _
                                                         , VstrControlNm _
                                                         , RobjControl)
                End If
            Next objChild

        Catch ex As Exception
            ' Errors here are logged through AMSBase.Cmn.GsbOutputLogError rather than rethrown,
            ' unlike most helpers in this module.
            MblnGetControlItem = False
            AMSBase.Cmn.GsbOutputLogError(ex.ToString)
        End Try
    End Function

    ''' <summary>
    ''' フォーム遷移チェック処理
    ''' </summary>
    ''' <param name="VfrmFrom">変更元フォーム</param>
    ''' <param name="RfrmTo">変更先フォーム</param>
    ''' <returns>True:フォーム遷移可能 / False:フォーム遷移不可能</returns>
    ''' <remarks></remarks>
    Public Function GfnCheckFrmTransition(VfrmFrom As Form, ByRef RfrmTo As Form) As Boolean

        '構造体
        Dim ctlTarget As Control
        Dim spcControl As SplitterPanel

        ' Looks only in Panel2 of the SplitContainer named SpcMain on the source form's
        ' ParentForm. The result is True when a control with the target form's Name already sits
        ' there. A source form with no ParentForm or no SpcMain raises an exception, which is
        ' rethrown.
        Try
            '戻り値
            GfnCheckFrmTransition = True

            'コントロールのチェック
            Dim spc As SplitContainer = DirectCast(VfrmFrom.ParentForm.Controls("SpcMain"), SplitContainer)

            spcControl = spc.Panel2
            ' The ControlCollection string indexer returns Nothing for an unknown key instead of
            ' throwing, and the Nothing test below relies on this. Only the Name matters, so a
            ' fresh, never-shown instance can be tested, as GsbLoadfrmSBH0020 does.
            ctlTarget = spcControl.Controls(RfrmTo.Name)

            If ctlTarget Is Nothing Then
                'データなしの場合
                GfnCheckFrmTransition = False

            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' フォーム遷移チェック処理
    ''' </summary>
    ''' <param name="VclsfrmFrom">変更元フォーム</param>
    ''' <param name="VstrNextFormNm">変更先フォーム名（画面作成後１回のみ）</param>
    ''' <returns>True:フォーム遷移可能 / False:フォーム遷移不可能</returns>
    ''' <remarks></remarks>
    Public Function GfnCheckFrmTransition(VclsfrmFrom As Form, VstrNextFormNm As String) As Boolean

        ' Same check as the Form overload, keyed by a name string, so no target form has to be
        ' built just to ask whether it is already open.
        Dim ctlTarget As Control
        Dim spcControl As SplitterPanel

        Try
            '戻り値
            GfnCheckFrmTransition = True

            'コントロールのチェック
            Dim spc As SplitContainer = DirectCast(VclsfrmFrom.ParentForm.Controls("SpcMain"), SplitContainer)

            spcControl = spc.Panel2
            ctlTarget = spcControl.Controls(VstrNextFormNm)

            If ctlTarget Is Nothing Then
                'データなしの場合
                GfnCheckFrmTransition = False

            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' フォーム遷移処理
    ''' </summary>
    ''' <param name="VobjFormFrom">変更元フォーム</param>
    ''' <param name="RobjFormTo">変更先フォーム</param>
    ''' <param name="VstrAreaNm">SplitContainerの名称</param>
    ''' <remarks></remarks>
    Public Sub GsbMainFrmTransition(VobjFormFrom As Form, ByRef RobjFormTo As frmUmaBase, VstrAreaNm As String)

        ' Embeds RobjFormTo into Panel2 of the SplitContainer named VstrAreaNm on the source
        ' form's ParentForm, or brings forward a form already there under the same Name.
        Dim ctlTarget As Control
        Dim spcControl As SplitterPanel

        Try

            Dim spc As SplitContainer = DirectCast(VobjFormFrom.ParentForm.Controls(VstrAreaNm), SplitContainer)

            spcControl = spc.Panel2
            ctlTarget = spcControl.Controls(RobjFormTo.Name)

            If ctlTarget Is Nothing Then
                'データなしの場合
                If RobjFormTo.GfnShowForm() Then
                    ' Reached only when GfnShowForm on the target returned True; otherwise the
                    ' user gets a not-found message and nothing is added. The target takes the
                    ' source form's Owner.
                    RobjFormTo.Owner = VobjFormFrom.Owner
                    ' A Form has to stop being top-level before it can be added to another
                    ' control's collection, because WinForms rejects a top-level form as a child.
                    RobjFormTo.TopLevel = False
                    ' Docking with Fill after the add makes the child fill the panel and resize
                    ' with it.
                    spcControl.Controls.Add(RobjFormTo)
                    RobjFormTo.Dock = DockStyle.Fill
                    RobjFormTo.BringToFront()
                    RobjFormTo.Show()
                    RobjFormTo.Focus()
                Else
                    MsgBox("飛び先がみつかりません。", MsgBoxStyle.Information, "情報")
                End If

            Else
                'すでに作成済みの場合
                ctlTarget.BringToFront()
                ' The existing instance keeps its state, and the RobjFormTo instance passed in is
                ' not used in this branch.
                ctlTarget.Focus()
            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' フォーム遷移処理（メイン画面枠以外からの呼び出し用）
    ''' </summary>
    ''' <param name="VobjFormFrom">変更元フォーム</param>
    ''' <param name="RobjFormTo">変更先フォーム</param>
    ''' <param name="VstrAreaNm">SplitContainerの名称</param>
    ''' <remarks></remarks>
    Public Sub GsPanelFrmTransition(VobjFormFrom As Form, ByRef RobjFormTo As Form, _
                                     VstrAreaNm As String)

        ' Unlike GsbMainFrmTransition, this searches the whole control tree of the source form for
        ' the container, does not call GfnShowForm, sets Owner to the source form itself and does
        ' not move focus. The New Control is replaced by the search result or by Nothing.
        Dim objCtrl As New Control
        Dim blnGet As Boolean
        Dim ctlTarget As Control
        Dim spcControl As SplitterPanel

        Try

            'SplitContainer取得
            blnGet = GfnGetFromControlItem(VobjFormFrom, VstrAreaNm, objCtrl)

            ' When no control with that name exists, the method does nothing and shows no message.
            If blnGet Then
                Dim spc As SplitContainer = DirectCast(objCtrl, SplitContainer)

                spcControl = spc.Panel2
                ctlTarget = spcControl.Controls(RobjFormTo.Name)

                If ctlTarget Is Nothing Then
                    'データなしの場合
                    RobjFormTo.Owner = VobjFormFrom
                    ' TopLevel must be False before Controls.Add, for the same reason as in
                    ' GsbMainFrmTransition.
                    RobjFormTo.TopLevel = False
                    spcControl.Controls.Add(RobjFormTo)
                    RobjFormTo.Dock = DockStyle.Fill
                    RobjFormTo.BringToFront()
                    RobjFormTo.Show()

                Else
                    'すでに作成済みの場合
                    ctlTarget.BringToFront()
                End If

            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' AMSRadioButton 背景色、選択切り替え処理
    ''' </summary>
    ''' <param name="RrbtControl">切り替えるAMSRadioButtonコントロール</param>
    ''' <param name="VblnChecked">True:選択</param>
    ''' <remarks></remarks>
    Public Sub GsbChngAMSRadioButton(ByRef RrbtControl As AMSControl.AMSRadioButton _
                                  , VblnChecked As Boolean _
                                  )
        ' Checked state and colours change together. A selected button is Gray with white text; an
        ' unselected one gets Color.Empty, so it falls back to its default or inherited colours.
        ' FlatStyle is Popup in both states.
        Try

            If VblnChecked = True Then
                '選択あり

                'ラジオボタンにチェック
                RrbtControl.Checked = True

                'ボタンの外観を設定する
                RrbtControl.FlatStyle = FlatStyle.Popup
                RrbtControl.BackColor = Color.Gray
                RrbtControl.ForeColor = Color.White

            Else
                '選択なし

                'ラジオボタンをクリア
                RrbtControl.Checked = False

                'ボタンの外観を設定する
                RrbtControl.FlatStyle = FlatStyle.Popup
                RrbtControl.ForeColor = Color.Empty
                RrbtControl.BackColor = Color.Empty

            End If


        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' AMSButton 背景色、選択切り替え処理
    ''' </summary>
    ''' <param name="RbtnControl">切り替えるAMSButtonコントロール</param>
    ''' <param name="VblnChecked">True:選択</param>
    ''' <remarks></remarks>
    Public Sub GsbChngAMSButton(ByRef RbtnControl As AMSControl.AMSButton _
                              , VblnChecked As Boolean _
                              )
        ' Same look as GsbChngAMSRadioButton, but no Checked state is set, since these buttons
        ' have none.
        Try

            If VblnChecked = True Then
                '選択あり

                'ボタンの外観を設定する
                RbtnControl.FlatStyle = FlatStyle.Popup
                RbtnControl.BackColor = Color.Gray
                RbtnControl.ForeColor = Color.White

            Else
                '選択なし

                'ボタンの外観を設定する
                RbtnControl.FlatStyle = FlatStyle.Popup
                RbtnControl.ForeColor = Color.Empty
                RbtnControl.BackColor = Color.Empty

            End If


        Catch ex As Exception
            Throw ex
        End Try
    End Sub


#Region "コンボ作成処理"

    ''' <summary>
    ''' コンボ作成処理(条件（グレード）)
    ''' </summary>
    ''' <returns>作成選択肢リスト</returns>
    ''' <remarks></remarks>
    Public Function GfnMakeCombo_Grade() As DataTable

        ' Each combo table has an Int32 CODE column and a String NAME column, with codes starting
        ' at 1 in display order. A fresh table is built on every call, so one caller's edits never
        ' reach another's.
        GfnMakeCombo_Grade = New DataTable
        GfnMakeCombo_Grade.Columns.Add("CODE", System.Type.GetType("System.Int32"))
        GfnMakeCombo_Grade.Columns.Add("NAME", System.Type.GetType("System.String"))

        ' The rows widen step by step, from all grades through single and combined grade ranges.
        GfnMakeCombo_Grade.Rows.Add(1, "全て")
        GfnMakeCombo_Grade.Rows.Add(2, "G1")
        GfnMakeCombo_Grade.Rows.Add(3, "G1&G2")
        GfnMakeCombo_Grade.Rows.Add(4, "G1&G2&G3")
        GfnMakeCombo_Grade.Rows.Add(5, "リステッド以上")
        GfnMakeCombo_Grade.Rows.Add(6, "特別以上")

    End Function

    ''' <summary>
    ''' コンボ作成処理(条件（競馬場）)
    ''' </summary>
    ''' <returns>作成選択肢リスト</returns>
    ''' <remarks></remarks>
    Public Function GfnMakeCombo_Kyogijo() As DataTable

        GfnMakeCombo_Kyogijo = New DataTable
        GfnMakeCombo_Kyogijo.Columns.Add("CODE", System.Type.GetType("System.Int32"))
        GfnMakeCombo_Kyogijo.Columns.Add("NAME", System.Type.GetType("System.String"))

        ' Codes 2 to 11 are single courses and 12 and 13 are wider groupings. GfnGetConfigData's
        ' default Keibajo of 1 equals the CODE of the 全て row.
        GfnMakeCombo_Kyogijo.Rows.Add(1, "全て")
        GfnMakeCombo_Kyogijo.Rows.Add(2, "札幌競馬場")
        GfnMakeCombo_Kyogijo.Rows.Add(3, "函館競馬場")
        GfnMakeCombo_Kyogijo.Rows.Add(4, "福島競馬場")
        GfnMakeCombo_Kyogijo.Rows.Add(5, "新潟競馬場")
        GfnMakeCombo_Kyogijo.Rows.Add(6, "東京競馬場")
        GfnMakeCombo_Kyogijo.Rows.Add(7, "中山競馬場")
        GfnMakeCombo_Kyogijo.Rows.Add(8, "中京競馬場")
        GfnMakeCombo_Kyogijo.Rows.Add(9, "京都競馬場")
        GfnMakeCombo_Kyogijo.Rows.Add(10, "阪神競馬場")
        GfnMakeCombo_Kyogijo.Rows.Add(11, "小倉競馬場")
        GfnMakeCombo_Kyogijo.Rows.Add(12, "中央のみ")
        GfnMakeCombo_Kyogijo.Rows.Add(13, "地方含む")

    End Function

    ''' <summary>
    ''' コンボ作成処理(並び順)
    ''' </summary>
    ''' <returns>作成選択肢リスト</returns>
    ''' <remarks></remarks>
    Public Function GfnMakeCombo_Sort() As DataTable

        GfnMakeCombo_Sort = New DataTable
        GfnMakeCombo_Sort.Columns.Add("CODE", System.Type.GetType("System.Int32"))
        GfnMakeCombo_Sort.Columns.Add("NAME", System.Type.GetType("System.String"))

        ' GfnGetConfigData's default SearchSort of 2 equals the CODE of the descending-date row.
        GfnMakeCombo_Sort.Rows.Add(1, "開催日（昇順）")
        GfnMakeCombo_Sort.Rows.Add(2, "開催日（降順）")
        GfnMakeCombo_Sort.Rows.Add(3, "種別（昇順）")
        GfnMakeCombo_Sort.Rows.Add(4, "種別（降順）")
        GfnMakeCombo_Sort.Rows.Add(5, "競馬場（昇順）")
        GfnMakeCombo_Sort.Rows.Add(6, "競馬場（降順）")
        GfnMakeCombo_Sort.Rows.Add(7, "レース名（昇順）")
        GfnMakeCombo_Sort.Rows.Add(8, "レース名（降順）")

    End Function

#End Region

    ''' <summary>
    ''' 文字列が配列内に存在するか？
    ''' </summary>
    ''' <param name="VstrSrchString">検索文字列</param>
    ''' <param name="RstrArryBuff">検索対象文字配列</param>
    ''' <returns>TRUE=文字列と一致する要素がある、FALSE=一致する要素なし</returns>
    ''' <remarks>配列内に文字列が存在するか判定する（大文字小文字を区別する）</remarks>
    Public Function GfnArryInStr(VstrSrchString As String,
                                      ByRef RstrArryBuff() As String) As Boolean
        '戻り値
        Try
            Dim ind As Int32

            GfnArryInStr = False
            ' Ordinal, case-sensitive comparison. A Nothing array gives False, and the first equal
            ' element ends the search. The array is passed ByRef but is not modified.
            If Not IsNothing(RstrArryBuff) Then
                For ind = 0 To RstrArryBuff.Length - 1
                    If StrComp(VstrSrchString, RstrArryBuff(ind), CompareMethod.Binary) = 0 Then
                        GfnArryInStr = True
                        Exit Function
                    End If
                Next
            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' データベース初期処理
    ''' </summary>
    ''' <param name="RclsDB">AMS用データベースクラス（参照渡し）</param>
    ''' <param name="VstrExeName">実行中プログラム名</param>
    ''' <param name="VstrFolderPth">データベースパスの設定</param>
    ''' <param name="VstrAplName">DBテーブルに定義しているアプリケーション名称</param>
    ''' <param name="VintErrCode"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GfnInitDBInfo( _
                      ByRef RclsDB As AMSDatabase.AMSDatabase _
                     , VstrExeName As String _
                     , VstrFolderPth As String _
                     , VstrAplName As String _
                     , ByRef VintErrCode As Int32 _
                     ) As Boolean
        '戻り値(ステータス)
        Dim lngReturn As Int32 = 0

        ' Sets ExeName and FolderPath on the given object before GfnCheckDBInfo, which reports its
        ' error code through VintErrCode. The check therefore sees the new path, and the object
        ' keeps both values even when the check fails.
        GfnInitDBInfo = False
        Try
            'データベース基本情報に設定
            RclsDB.ExeName = VstrExeName
            RclsDB.FolderPath = VstrFolderPth

            'DBの情報に接続出来るかチェック
            GfnInitDBInfo = RclsDB.GfnCheckDBInfo(VstrAplName, VintErrCode)

        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' 環境設定情報取得処理
    ''' </summary>
    ''' <returns>True:データ取得/False:設定なしまたはエラー発生</returns>
    ''' <remarks></remarks>
    Public Function GfnGetConfigData() As Boolean

        Dim strGetData As String = "" ' 読み込みデータ格納用データ
        Dim intRaceShubetsuTemp As Int32
        Dim intKeibajoTemp As Int32
        Dim intSearchSortTemp As Int32
        Dim blnWatchEvent As Boolean
        Dim intDispForm As Int32

        ' Each setting is read independently. The defaults assigned below are passed in as
        ' fallbacks, a found value replaces its property, and a missing one keeps the default and
        ' turns the result False while the later reads still run. False therefore means at least
        ' one key was absent, not that nothing was loaded.
        GfnGetConfigData = True
        '初期値を設定する
        RaceShubetsu = 1
        ' Keibajo 1 and SearchSort 2 match the CODE values of the all-courses row and the
        ' descending-date row built by the combo functions.
        Keibajo = 1
        SearchSort = 2
        JRAVANDBFolder = ""
        WatchEvent = False
        InitDispForm = 1

        Try
            'レース種別取得
            If clsUMA_CONFIG.GfnGetInteger(clsUmaDb, "環境設定", "検索条件", "レース種別", RaceShubetsu, intRaceShubetsuTemp) = True Then
                '設定情報ありの場合
                RaceShubetsu = intRaceShubetsuTemp
            Else
                '設定情報なしの場合
                GfnGetConfigData = False
            End If

            '競馬場取得
            If clsUMA_CONFIG.GfnGetInteger(clsUmaDb, "環境設定", "検索条件", "競馬場", Keibajo, intKeibajoTemp) = True Then
                '設定情報ありの場合
                Keibajo = intKeibajoTemp
            Else
                '設定情報なしの場合
                GfnGetConfigData = False
            End If

            '並び順
            If clsUMA_CONFIG.GfnGetInteger(clsUmaDb, "環境設定", "検索条件", "並び順", SearchSort, intSearchSortTemp) = True Then
                '設定情報ありの場合
                SearchSort = intSearchSortTemp
            Else
                '設定情報なしの場合
                GfnGetConfigData = False
            End If

            'JRA-VAN用データベース格納フォルダ取得
            If clsUMA_CONFIG.GfnGetString(clsUmaDb, "環境設定", "JRA-VAN用データベース", "格納フォルダ", JRAVANDBFolder, strGetData) = True Then
                '設定情報ありの場合
                JRAVANDBFolder = strGetData
                ' The folder path goes both to JRAVANDBFolder and to clsJvnDb.FolderPath, so the
                ' second database object points at the configured folder as soon as this method
                ' returns.
                clsJvnDb.FolderPath = strGetData
            Else
                '設定情報なしの場合
                GfnGetConfigData = False
            End If

            '速報自動受信起動有無
            If clsUMA_CONFIG.GfnGetBoolean(clsUmaDb, "環境設定", "速報自動受信", "起動有無", WatchEvent, blnWatchEvent) = True Then
                '設定情報ありの場合
                WatchEvent = blnWatchEvent
            Else
                '設定情報なしの場合
                GfnGetConfigData = False
            End If

            '起動時表示画面
            If clsUMA_CONFIG.GfnGetInteger(clsUmaDb, "環境設定", "起動時表示画面", "画面", InitDispForm, intDispForm) = True Then
                '設定情報ありの場合
                InitDispForm = intDispForm
            Else
                '設定情報なしの場合
                GfnGetConfigData = False
            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' フォルダ選択ダイアログ＆フォルダ選択処理
    ''' </summary>
    ''' <param name="RobjForm">呼び出し元のフォームクラス</param>
    ''' <param name="VstrTitle">フォルダ選択ダイアログのタイトル</param>
    ''' <param name="VstrDefFolderPath">デフォルトのフォルダパス</param>
    ''' <param name="RstrFolderPath">選択したフォルダパス</param>
    ''' <returns>True:選択 / False:未選択</returns>
    ''' <remarks></remarks>
    Public Function GfnSelectFolder(ByRef RobjForm As Form _
                                        , VstrTitle As String _
                                        , VstrDefFolderPath As String _
                                        , ByRef RstrFolderPath As String _
                                        ) As Boolean

        'フォルダ選択ダイアログクラスのインスタンス作成
        Dim fbd As AMSControl.AMSFolderBrowserDlg = New AMSControl.AMSFolderBrowserDlg(RobjForm.Handle)

        ' A blank default path falls back to Application.StartupPath, and a blank title falls back
        ' to a fixed prompt. RstrFolderPath is written only when the dialog returns OK, so on
        ' cancel it keeps the caller's value. Nothing in either string argument raises an
        ' exception on Trim.
        GfnSelectFolder = False
        Try

            'デフォルトのフォルダパスの指定
            If VstrDefFolderPath.Trim.ToString = "" Then
                'デフォルトのフォルダパスの指定がない場合／起動中のプログラムのフォルダパス
                fbd.SelectedPath = Application.StartupPath
            Else
                '指定されたフォルダパス
                fbd.SelectedPath = VstrDefFolderPath.Trim.ToString
            End If

            'タイトルの指定
            If VstrTitle.Trim.ToString = "" Then
                'タイトルの指定がない場合／「場所を指定してください。」
                fbd.Description = "場所を指定してください。"
            Else
                '指定されたタイトル
                fbd.Description = VstrTitle.Trim.ToString
            End If

            'ダイアログを表示する
            If fbd.ShowDialog() = DialogResult.OK Then
                RstrFolderPath = fbd.SelectedPath
                GfnSelectFolder = True
            End If

        Catch ex As Exception
            Throw ex
        Finally
            'ダイアログクラスの解放
            fbd = Nothing
        End Try
    End Function

    ''' <summary>
    ''' [　]スペースをひとつにする関数
    ''' </summary>
    ''' <param name="VstrBuff">変換元文字列</param>
    ''' <returns>変換後文字列</returns>
    ''' <remarks></remarks>
    Public Function GfnReplaceSpaceOne(VstrBuff As String) As String

        ' Collapses runs of ASCII spaces only: "a   b" becomes "a b". Tabs and full-width spaces
        ' are left as they are. A Nothing input makes Regex.Replace throw, and the exception is
        ' rethrown.
        Dim cReg As New Regex(" +")

        GfnReplaceSpaceOne = ""
        Try
            GfnReplaceSpaceOne = cReg.Replace(VstrBuff, " ")

        Catch ex As Exception
            Throw ex

        End Try

    End Function

    ''' <summary>
    ''' 国際交流グレード不要データXMLから読み込む
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub GsbGetJpnGradeData()

        Dim data As DataSet

        Try
            data = New DataSet
            ' Reads International.xml from the program folder. The first table becomes
            ' dtJapanGrade, and the year list is then fixed to 2007 through 2010. A missing or
            ' malformed file makes ReadXml throw before the year list is assigned, so it stays
            ' unset.
            data.ReadXml(Application.StartupPath + "\International.xml")

            'レース詳細に使用
            MdtJpnGrade = data.Tables(0)

            'グレード表示年度
            MaryJpnGradeYear = {"2007", "2008", "2009", "2010"}

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' 国際交流情報に判定を行いグレードレコードのチェック
    ''' </summary>
    ''' <param name="VstrYear">開催日付（年）</param>
    ''' <param name="VstrTokuNum">特別競走番号</param>
    ''' <param name="VstrGradeCd">グレードコード</param>
    ''' <param name="VstrHondai">重賞名称</param>
    ''' <returns>グレード名称</returns>
    ''' <remarks></remarks>
    Public Function GfnChkJapanGrade(VstrYear As String, VstrTokuNum As String, VstrGradeCd As String, VstrHondai As String) As String

        'クラス変数格納
        Dim strTokuNum As String = VstrTokuNum
        Dim strYear As String = VstrYear
        Dim strGrade As String = ""

        GfnChkJapanGrade = ""
        ' Starts from the short grade name for the code; the name is returned unchanged unless the
        ' code is A, B or C.
        strGrade = JVData_CodeInf.GfnGetRyakuName_Grade(VstrGradeCd)

        If VstrGradeCd = "A" Or VstrGradeCd = "B" Or VstrGradeCd = "C" Then

            ' For codes A, B and C, "G" becomes "Jpn" when the year is in the fixed list, the
            ' number is not "0000" and no dtJapanGrade row has the same nen and num. Otherwise the
            ' replacement happens when the title contains full-width Ｊｐｎ. For example, year
            ' "2008", number "0123" and a name "G2" with no matching row give "Jpn2".
            ' MaryJpnGradeYear must already be set by GsbGetJpnGradeData.
            If MaryJpnGradeYear.Contains(strYear) AndAlso _
                strTokuNum <> "0000" AndAlso _
                dtJapanGrade.AsEnumerable.Where(Function(c) c("nen") = strYear _
                                                    AndAlso c("num") = strTokuNum).Count = 0 Then
                '非対象ラインにいる場合
                strGrade = strGrade.Replace("G", "Jpn")

            ElseIf VstrHondai.IndexOf("Ｊｐｎ") > -1 Then
                '重賞名称に「JPN」が含まれる場合
                strGrade = strGrade.Replace("G", "Jpn")
            End If
        End If
        GfnChkJapanGrade = strGrade
    End Function

    ''' <summary>
    ''' 性別コードから文字列変換
    ''' </summary>
    ''' <param name="VstrSexCd">性別コード</param>
    ''' <returns>変換後文字列</returns>
    ''' <remarks></remarks>
    Public Function GfnGetSexNm(VstrSexCd As String) As String

        Try
            GfnGetSexNm = ""
            ' Only "1" after trimming maps to 男; every other value, including an empty string,
            ' yields 女. A Nothing code raises an exception on Trim, and it is rethrown.
            If VstrSexCd.Trim.ToString = "1" Then
                GfnGetSexNm = "男"
            Else
                GfnGetSexNm = "女"
            End If

        Catch ex As Exception
            Throw ex

        End Try

    End Function

    ''' <summary>
    ''' 繁殖馬持込区分（文字列）取得
    ''' </summary>
    ''' <param name="VstrHansyokuMochiKubun">繁殖馬持込区分</param>
    ''' <param name="VstrImportYear">輸入年</param>
    ''' <returns>持込区分０以外の時は（年度）＞＞返し</returns>
    ''' <remarks></remarks>
    Public Function GfnGetHansyokuMochiNm(VstrHansyokuMochiKubun As String, VstrImportYear As String) As String

        Dim intImportYear As Integer

        Try
            GfnGetHansyokuMochiNm = ""

            ' The code is trimmed first. The import year appears only when it parses as a positive
            ' integer. "1" with "1995" gives 持込（1995年）, "2" with "1995" gives 内国産扱い（1995年 輸入）, "3"
            ' with "0" gives 輸入, and "3" with "1995" gives 1995年 輸入.
            VstrHansyokuMochiKubun = VstrHansyokuMochiKubun.Trim.ToString

            ' All codes are matched as strings. An unlisted code returns "".
            Select Case VstrHansyokuMochiKubun
                Case "0" : GfnGetHansyokuMochiNm = "内国産"
                Case "1"
                    GfnGetHansyokuMochiNm = "持込"
                    If Int32.TryParse(VstrImportYear, intImportYear) Then
                        '変換した結果が０より大きい場合
                        If intImportYear > 0 Then
                            GfnGetHansyokuMochiNm = GfnGetHansyokuMochiNm & "（" & intImportYear.ToString() & "年）"
                        End If
                    End If
                Case "2"
                    GfnGetHansyokuMochiNm = "内国産扱い"
                    If Int32.TryParse(VstrImportYear, intImportYear) Then
                        '変換した結果が０より大きい場合
                        If intImportYear > 0 Then
                            GfnGetHansyokuMochiNm = GfnGetHansyokuMochiNm & "（" & intImportYear.ToString() & "年 輸入）"
                        End If
                    End If

                Case "3"
                    If Int32.TryParse(VstrImportYear, intImportYear) Then
                        '変換した結果が０より大きい場合
                        If intImportYear > 0 Then
                            GfnGetHansyokuMochiNm = intImportYear.ToString() & "年 "
                        End If
                    End If
                    ' Appended in every code-3 case, so any year text built above ends up in front
                    ' of it.
                    GfnGetHansyokuMochiNm = GfnGetHansyokuMochiNm & "輸入"
                Case "9" : GfnGetHansyokuMochiNm = "その他"
            End Select

        Catch ex As Exception
            Throw ex

        End Try

    End Function

    ''' <summary>
    ''' 金額(１の位まで)のフォーマット文字列を設定
    ''' </summary>
    ''' <param name="VstrGaku">該当金額</param>
    ''' <returns>フォーマット文字列</returns>
    ''' <remarks></remarks>
    Public Function GfnSetFormatKinGaku(VstrGaku As String) As String

        Try
            GfnSetFormatKinGaku = ""
            ' Blank input is treated as zero and gives 0円. Otherwise CLng converts the text, so
            ' "1234567" gives 1,234,567円; non-numeric text throws, and the exception is rethrown.
            If VstrGaku.Trim.ToString = "" Then
                VstrGaku = "0"
            End If

            GfnSetFormatKinGaku = Format(CLng(VstrGaku), "#,##0円")

        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' 金額(１の位まで、100倍を実施)のフォーマット文字列を設定
    ''' </summary>
    ''' <param name="VstrGaku">該当金額</param>
    ''' <returns>フォーマット文字列</returns>
    ''' <remarks></remarks>
    Public Function GfnSetFormatGaku(VstrGaku As String) As String

        Try
            GfnSetFormatGaku = ""
            If VstrGaku.Trim.ToString = "" Then
                VstrGaku = "0"
            End If

            ' The amount is multiplied by 100 before formatting, so "123" gives 12,300円 and blank
            ' gives 0円. A product beyond the Long range raises an OverflowException, which is
            ' rethrown.
            GfnSetFormatGaku = Format(CLng(VstrGaku) * 100, "#,##0円")

        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' スラッシュ（2000/01/01）を付加した文字列を返す
    ''' </summary>
    ''' <param name="RstcDate">日付を格納している構造体</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GfnSetSlashFormatDate(ByRef RstcDate As JVLink_Stluct.YMD) As String

        Dim intYear As Int32
        Dim intMonth As Int32
        Dim intDay As Int32

        Try
            ' The result stays empty unless year, month and day each parse as an integer greater
            ' than zero. Only positivity is tested, and the parts are zero-padded, so Year "2000",
            ' Month "1", Day "1" gives 2000/01/01.
            GfnSetSlashFormatDate = ""

            '年、月、日をそれぞれ数値型に 代入
            If Int32.TryParse(RstcDate.Year, intYear) Then
                If intYear > 0 Then
                    If Int32.TryParse(RstcDate.Month, intMonth) Then
                        If intMonth > 0 Then
                            If Int32.TryParse(RstcDate.Day, intDay) Then
                                If intDay > 0 Then
                                    '年、月、日をスラッシュ付きの文字列に整形する
                                    GfnSetSlashFormatDate = Format(intYear, "0000") & "/" & Format(intMonth, "00") & "/" & Format(intDay, "00")
                                End If
                            End If
                        End If
                    End If
                End If
            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' 生産地のフォーマットした文字列を返す
    ''' </summary>
    ''' <param name="RstcMakeDate">生産地の・年月日</param>
    ''' <returns>フォーマットした文字列</returns>
    ''' <remarks></remarks>
    Public Function GfnSetFormatMakeDate(ByRef RstcMakeDate As JVLink_Stluct.YMD) As String

        Try
            'フォーマットした文字列を返す
            GfnSetFormatMakeDate = GfnSetSlashFormatDate(RstcMakeDate)

            ' An empty date result stays empty; a valid one gets the suffix, for example
            ' 2010/05/01 時点.
            If GfnSetFormatMakeDate.Trim.ToString <> "" Then
                GfnSetFormatMakeDate = GfnSetFormatMakeDate & " 時点"
            Else
                GfnSetFormatMakeDate = ""
            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' 抹消日のフォーマット文字列を返す
    ''' </summary>
    ''' <param name="VstrDelKubun">抹消区分</param>
    ''' <param name="RstcDelDate">抹消年月日</param>
    ''' <returns>フォーマットした文字列</returns>
    ''' <remarks></remarks>
    Public Function GfnSetFormaDelDate(VstrDelKubun As String, ByRef RstcDelDate As JVLink_Stluct.YMD) As String

        Try
            GfnSetFormaDelDate = ""

            ' Only an untrimmed "1" counts. Any other code returns an empty string without the
            ' date being read.
            If VstrDelKubun = "1" Then

                'フォーマットした文字列を返す
                GfnSetFormaDelDate = GfnSetSlashFormatDate(RstcDelDate)

                If GfnSetFormaDelDate.Trim.ToString <> "" Then
                    GfnSetFormaDelDate = "抹消日 " & GfnSetFormaDelDate
                Else
                    ' A deletion with no usable date still shows the bare label.
                    GfnSetFormaDelDate = "抹消"
                End If
            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' レース名称を返す
    ''' </summary>
    ''' <param name="VstrHondai"></param>
    ''' <param name="VstrFukudai"></param>
    ''' <param name="VstrKakko"></param>
    ''' <param name="VintKubun">2=副題、1=本題、３=かっこ内</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GsbSetRaceName(VstrHondai As String, VstrFukudai As String, VstrKakko As String, VintKubun As Int32, VintNkai As Int32) As String

        ' Builds the main title, a bracketed part and an optional trailing subtitle, and VintKubun
        ' chooses which part gets the 第N回 prefix. With subtitle "A", title "B", bracket "C" and
        ' count 5: Kubun 2 gives 第5回 A B（C）, Kubun 1 gives 第5回 B（C） ［A］, Kubun 3 gives B（第5回 C）
        ' ［A］, and any other value gives B（C） ［A］ with no count. The count appears only when its
        ' own part is non-empty.
        Try
            '戻り値
            GsbSetRaceName = ""

            Dim strFoot As String = ""

            VstrFukudai = VstrFukudai.Trim.ToString
            If VstrFukudai <> "" Then
                If VintKubun = 2 Then
                    GsbSetRaceName = "第" & VintNkai.ToString() & "回 " & VstrFukudai
                Else
                    ' For any Kubun other than 2, the subtitle is held back here and appended
                    ' last, in square brackets.
                    strFoot = VstrFukudai
                End If
            End If

            VstrHondai = VstrHondai.Trim.ToString
            If VstrHondai <> "" Then
                ' A space separates the title only from a leading subtitle; the bracket part is
                ' appended with no space.
                If GsbSetRaceName <> "" Then
                    GsbSetRaceName = GsbSetRaceName & " "
                End If
                If VintKubun = 1 Then
                    GsbSetRaceName = GsbSetRaceName & "第" & VintNkai.ToString() & "回 "
                End If
                GsbSetRaceName = GsbSetRaceName & VstrHondai
            End If

            VstrKakko = VstrKakko.Trim.ToString
            If VstrKakko <> "" Then
                GsbSetRaceName = GsbSetRaceName & "（"
                If VintKubun = 3 Then
                    GsbSetRaceName = GsbSetRaceName & "第" & VintNkai.ToString() & "回 "
                End If
                GsbSetRaceName = GsbSetRaceName & VstrKakko & "）"
            End If

            If strFoot <> "" Then
                GsbSetRaceName = GsbSetRaceName & " ［" & strFoot & "］"
            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' 所属交流の設定
    ''' </summary>
    ''' <param name="VstrTozaiCD">東西区分コード</param>
    ''' <param name="VstrSyotai">招待地域</param>
    ''' <param name="RstrTitle">タイトル名称</param>
    ''' <param name="RstrOutName">出力名称</param>
    ''' <remarks></remarks>
    Public Sub GsbGetTozaiSyotai(VstrTozaiCD As String, VstrSyotai As String, ByRef RstrTitle As String, ByRef RstrOutName As String)

        Try
            '所属
            RstrTitle = ""
            RstrOutName = ""

            ' Codes 1 and 2, after trimming, give the 所属 label with a name looked up from the
            ' code. Anything else, blank included, gives the 招待地域 label with the trimmed region
            ' text. Both outputs are cleared first, so if an exception occurs they stay empty.
            If VstrTozaiCD.Trim.ToString = "1" OrElse VstrTozaiCD.Trim.ToString = "2" Then
                '東西区分＝1　または　＝2の場合
                RstrTitle = "所属"
                RstrOutName = JVData_CodeInf.GfnGetShotaiName_Tozai(VstrTozaiCD)
            Else
                ' 上記以外の場合（地方、海外）
                '招待地域
                RstrTitle = "招待地域"
                RstrOutName = VstrSyotai.Trim.ToString
            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Windowsアプリケーション用のインスタンス(HInstance)の取得
    ''' </summary>
    ''' <returns>Windowsアプリケーション用のインスタンス</returns>
    ''' <remarks></remarks>
    Public Function GetHInstance() As IntPtr
        ' Takes the first module of the executing assembly, and Marshal.GetHINSTANCE returns the
        ' native module handle for it.
        Dim targetModule As Reflection.Module = Reflection.Assembly.GetExecutingAssembly().GetModules()(0)
        Return Runtime.InteropServices.Marshal.GetHINSTANCE(targetModule)
    End Function

    ''' <summary>
    ''' 競争条件を取得する
    ''' </summary>
    ''' <param name="VstrDataKbn">データ区分</param>
    ''' <param name="VstrKyosoSyubetsu">競争種別コード</param>
    ''' <param name="VstrKyosoJokenCD">競走条件コード</param>
    ''' <param name="VstrKyosoKigoCD">競走記号コード</param>
    ''' <param name="VstrJyuryoCD">重量種別コード</param>
    ''' <param name="VstrChihoJoken">地方現点情報</param>
    ''' <returns>競争条件</returns>
    ''' <remarks></remarks>
    Public Function GfnGetKyosoJoken(VstrDataKbn As String, VstrKyosoSyubetsu As String, VstrKyosoJokenCD() As String, VstrKyosoKigoCD As String, VstrJyuryoCD As String, VstrChihoJoken As String, VstrYear As String, VstrMonthDay As String) As String

        ' Builds the condition string in this order: race-type short name, age conditions,
        ' bracketed symbol name, then weight-type name. VstrKyosoJokenCD needs at least five
        ' elements. Element 4 serves only as a comparison reference and is never printed, and any
        ' slot holding "000" is skipped. When VstrDataKbn is "A", everything built here is
        ' discarded in favour of the trimmed VstrChihoJoken.
        Dim intCnt As Integer
        Dim strTempCnd As String = ""
        Dim strTempSai As String = ""
        Dim strBuffer As String = ""
        Dim strCheck As String = ""
        Dim intJokenCnt As Integer = 0

        '競争条件
        If VstrKyosoSyubetsu <> "00" Then
            ' VstrYear is compared as text, so a four-digit year such as "2001" picks the first
            ' lookup, and "2000" or earlier picks the second.
            If VstrYear > "2000" Then
                strTempCnd = strTempCnd & JVData_CodeInf.GfnGetRyaku6Name_KyosoShubetsu(VstrKyosoSyubetsu).Trim
            Else
                strTempCnd = strTempCnd & JVData_CodeInf.GfnGetRyaku6Name_KyosoShubetsuKazoe(VstrKyosoSyubetsu).Trim
            End If
        End If

        ' Counts the slots 0 to 3 whose code differs from slot 4 and from the most recently
        ' counted code, so a repeat is skipped only when it comes right after its match. For
        ' {"005","010","010","000","000"}: slot 0 counts, slot 1 counts, slot 2 repeats slot 1 and
        ' slot 3 equals slot 4, so the count is 2.
        For intCnt = 0 To 3
            If VstrKyosoJokenCD(intCnt) <> VstrKyosoJokenCD(4) _
                    AndAlso strCheck <> VstrKyosoJokenCD(intCnt) Then
                strCheck = VstrKyosoJokenCD(intCnt)
                intJokenCnt = intJokenCnt + 1
            End If
        Next

        '※2歳の競走条件コード(競走条件コード１番目) が新馬 「000」 ならば
        '　競走条件(競争条件コード２～５番目)Display
        If VstrKyosoJokenCD(0) <> "000" Then

            ' With two or more distinct codes, every non-"000" slot is written with its age prefix
            ' and separated by commas; the example above gives "2歳 name,3歳 name,4歳 name". With
            ' exactly one, only the first non-"000" slot is written, without a prefix, because
            ' later slots find the string no longer empty. With zero, nothing is written.
            If intJokenCnt > 1 Then
                If strTempSai <> "" Then
                    strTempSai = strTempSai & ","
                End If
                strTempSai = strTempSai & "2歳 " & JVData_CodeInf.GfnGetName_KyosoJoken(VstrKyosoJokenCD(0), VstrYear & VstrMonthDay).Trim
            ElseIf intJokenCnt = 1 AndAlso strTempSai = "" Then
                If strTempSai <> "" Then
                    strTempSai = strTempSai & ","
                End If
                strTempSai = strTempSai & JVData_CodeInf.GfnGetName_KyosoJoken(VstrKyosoJokenCD(0), VstrYear & VstrMonthDay).Trim
            End If
        End If

        If VstrKyosoJokenCD(1) <> "000" Then

            If intJokenCnt > 1 Then
                If strTempSai <> "" Then
                    strTempSai = strTempSai & ","
                End If
                strTempSai = strTempSai & "3歳 " & JVData_CodeInf.GfnGetName_KyosoJoken(VstrKyosoJokenCD(1), VstrYear & VstrMonthDay).Trim
            ElseIf intJokenCnt = 1 AndAlso strTempSai = "" Then
                If strTempSai <> "" Then
                    strTempSai = strTempSai & ","
                End If
                strTempSai = strTempSai & JVData_CodeInf.GfnGetName_KyosoJoken(VstrKyosoJokenCD(1), VstrYear & VstrMonthDay).Trim

            End If
        End If

        If VstrKyosoJokenCD(2) <> "000" Then

            If intJokenCnt > 1 Then
                If strTempSai <> "" Then
                    strTempSai = strTempSai & ","
                End If
                strTempSai = strTempSai & "4歳 " & JVData_CodeInf.GfnGetName_KyosoJoken(VstrKyosoJokenCD(2), VstrYear & VstrMonthDay).Trim
            ElseIf intJokenCnt = 1 AndAlso strTempSai = "" Then
                If strTempSai <> "" Then
                    strTempSai = strTempSai & ","
                End If
                strTempSai = strTempSai & JVData_CodeInf.GfnGetName_KyosoJoken(VstrKyosoJokenCD(2), VstrYear & VstrMonthDay).Trim

            End If
        End If

        If VstrKyosoJokenCD(3) <> "000" Then

            If intJokenCnt > 1 Then
                If strTempSai <> "" Then
                    strTempSai = strTempSai & ","
                End If
                strTempSai = strTempSai & "5歳 " & JVData_CodeInf.GfnGetName_KyosoJoken(VstrKyosoJokenCD(3), VstrYear & VstrMonthDay).Trim
            ElseIf intJokenCnt = 1 AndAlso strTempSai = "" Then
                If strTempSai <> "" Then
                    strTempSai = strTempSai & ","
                End If
                strTempSai = strTempSai & JVData_CodeInf.GfnGetName_KyosoJoken(VstrKyosoJokenCD(3), VstrYear & VstrMonthDay).Trim

            End If
        End If

        ' Joins the type name and the age text with a space. When the type name is present and the
        ' age text is empty, the result keeps a trailing space.
        If strTempCnd = "" Then
            strTempCnd = strTempSai
        Else
            strTempCnd = strTempCnd & " " & strTempSai
        End If

        '競走記号コード
        If VstrKyosoKigoCD <> "000" Then
            ' The symbol name is bracketed and appended directly after the text so far, with no
            ' space, while a weight type adds a leading space. Symbol code "000" and weight code
            ' "0" are skipped.
            strBuffer = "〔" & JVData_CodeInf.GfnGetName_KyosoKigo(VstrKyosoKigoCD, VstrYear).Trim & "〕"
        End If

        '重量種別
        If VstrJyuryoCD <> "0" Then
            strBuffer = strBuffer & " " & JVData_CodeInf.GfnGetName_JuryoShubetsu(VstrJyuryoCD).Trim
        End If

        If strBuffer <> "" Then
            strTempCnd = strTempCnd & strBuffer
        End If

        'データ区分が「A」の場合
        If VstrDataKbn = "A" Then
            strTempCnd = VstrChihoJoken.Trim
        End If

        Return strTempCnd
    End Function

    ''' <summary>
    ''' [走成績]＞＞[SBH0020]成績レース詳細/成績馬詳細を読込み
    ''' </summary>
    ''' <param name="RstDataKubn">[WIN5]画面の場合 A とする</param>
    ''' <param name="RstcRACE_ID">RACE_ID構造体</param>
    ''' <param name="VobjForm">呼び出し元フォーム</param>
    ''' <remarks></remarks>
    Public Sub GsbLoadfrmSBH0020(ByRef RstDataKubn As String, ByRef RstcRACE_ID As JVLink_Stluct.RACE_ID, ByVal VobjForm As Form)

        Dim frmSBH0020 As frmSBH0020
        Dim strVarKey As String

        Try
            ' Shows a wait cursor on the calling form for the whole call. The Finally block
            ' restores the default cursor even when an exception is rethrown.
            VobjForm.Cursor = Cursors.WaitCursor

            ' Key for one race: year, month-day and course code as given, then meeting count, day
            ' count and race number, each left-padded to two digits. Year "2010", MonthDay "0101",
            ' JyoCD "05", Kaiji "1", Nichiji "2" and RaceNum "11" give 2010010105010211.
            strVarKey = RstcRACE_ID.Year & RstcRACE_ID.MonthDay & RstcRACE_ID.JyoCD & RstcRACE_ID.Kaiji.PadLeft(2, "0"c) & RstcRACE_ID.Nichiji.PadLeft(2, "0"c) & RstcRACE_ID.RaceNum.PadLeft(2, "0"c)

            '２重起動チェック
            frmSBH0020 = New frmSBH0020

            frmSBH0020.Year = RstcRACE_ID.Year
            frmSBH0020.MonthDay = RstcRACE_ID.MonthDay
            frmSBH0020.JyoCD = RstcRACE_ID.JyoCD            '競馬場コード
            frmSBH0020.Kaiji = RstcRACE_ID.Kaiji.PadLeft(2, "0"c)               '開催回[第N回]
            frmSBH0020.Nichiji = RstcRACE_ID.Nichiji.PadLeft(2, "0"c)           '開催日目
            frmSBH0020.RaceNum = RstcRACE_ID.RaceNum.PadLeft(2, "0"c)           'レース番号

            frmSBH0020.DataKbn = RstDataKubn         'データ区分

            ' Appending the key makes the Name unique per race, and this Name is what
            ' GfnCheckFrmTransition and GsbMainFrmTransition look up. Opening the same race again
            ' reuses the existing screen, while a different race opens a new one.
            frmSBH0020.Name = frmSBH0020.Name & strVarKey

            ' If the screen already exists, its name goes to GsbPerformButton on the main form,
            ' and the freshly built instance is not embedded. The cast requires the caller's
            ' ParentForm to be a frmUmaMain.
            If GfnCheckFrmTransition(VobjForm, frmSBH0020) Then
                '読込中断ボタン作成済みの場合（フォーム読込済み）
                DirectCast(VobjForm.ParentForm, frmUmaMain).GsbPerformButton(frmSBH0020.Name)

            Else
                '読込中断ボタン未作成（フォーム未読込）の場合
                GsbMainFrmTransition(VobjForm, frmSBH0020, "SpcMain")

            End If

        Catch ex As Exception
            Throw ex
        Finally
            VobjForm.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' グレード名の色を返す
    ''' </summary>
    ''' <param name="VGradeCd">グレードコード</param>
    ''' <param name="VIsZenso">前走データの場合はTrue</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GfnGetGradeColor(VGradeCd As String, Optional VIsZenso As Boolean = False) As Color

        Select Case VGradeCd
            ' Pairs of codes share a colour family: A and F blue, B and G red, C and H green,
            ' anything else black. VIsZenso picks the pale variant of each, and white in place of
            ' black.
            Case "A", "F"
                '現行G1/旧G1
                If VIsZenso Then
                    GfnGetGradeColor = Color.PowderBlue
                Else
                    GfnGetGradeColor = Color.Blue
                End If
            Case "B", "G"
                '現行G2/旧G2
                If VIsZenso Then
                    GfnGetGradeColor = Color.MistyRose
                Else
                    GfnGetGradeColor = Color.Red
                End If
            Case "C", "H"
                '現行G3/旧G3
                If VIsZenso Then
                    GfnGetGradeColor = Color.PaleGreen
                Else
                    GfnGetGradeColor = Color.Green
                End If
            Case Else
                If VIsZenso Then
                    GfnGetGradeColor = Color.White
                Else
                    GfnGetGradeColor = Color.Black
                End If
        End Select

    End Function

    ''' <summary>
    ''' 着順の色を返す
    ''' </summary>
    ''' <param name="VJuni">着順</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GfnGetJuniColor(VJuni As String) As Color

        ' Matching is on the exact string, so "01" or " 1" falls through to black.
        Select Case VJuni
            Case "1"
                '第１位の色
                GfnGetJuniColor = Color.Blue
            Case "2"
                '第２位の色
                GfnGetJuniColor = Color.Red
            Case "3"
                '第３位の色
                GfnGetJuniColor = Color.Green
            Case Else
                GfnGetJuniColor = Color.Black
        End Select

    End Function
    ''' <summary>
    ''' ２００７年度より、廃止になったレース変換をしてデータ作成
    ''' </summary>
    ''' <param name="VRaceNum">レース番号</param>
    ''' <returns>変換後レース番号</returns>
    ''' <remarks></remarks>
    Public Function GfnCnvRaceNum(VRaceNum As String) As String

        ' Empty input returns at once; otherwise it would sort below "00" and reach Case Else.
        If VRaceNum = "" Then
            Return VRaceNum
        End If

        Select Case VRaceNum
            ' This is a text range, so two-character strings "00" through "89" are returned
            ' unchanged, for example "12". Any other value is passed to AMSBase.Cmn.GfnRightB with
            ' length 1.
            Case "00" To "89"
                GfnCnvRaceNum = VRaceNum
            Case Else
                GfnCnvRaceNum = AMSBase.Cmn.GfnRightB(VRaceNum, 1)
        End Select

    End Function

    ''' <summary>
    ''' データベースの格納（SELECT）
    ''' </summary>
    ''' <param name="RclsAmsDB">AMS用データベースクラス（参照渡し）</param>
    ''' <param name="VstrTblName">テーブル名称</param>
    ''' <param name="VintIndexNo">インデックス番号</param>
    ''' <param name="VstcIndexSelectInfo">SELECT条件</param>
    ''' <param name="VenmCompPara">比較の種類</param>
    ''' <param name="VenmReadMode">読み込みの種類</param>
    ''' <param name="RstrReadData">読み込みデータ（参照渡し） </param>
    ''' <returns>正常ならば成功値(=0)を返す</returns>
    ''' <remarks></remarks>
    Public Function GfnDataSelect( _
                      ByRef RclsAmsDB As AMSDatabase.AMSDatabase _
                      , VstrTblName As String _
                      , VintIndexNo As UInt16 _
                      , VstcIndexSelectInfo() As AmsDb.AmsDb.SelectInfo _
                      , VenmCompPara As AmsDb.AmsDb.COMPPARE _
                      , VenmReadMode As AmsDb.AmsDb.READMODE _
                      , ByRef RstrReadData As String _
                      , Optional ByRef MobjBackgroundWorker As BackgroundWorker = Nothing _
                      ) As Int32

        'RtnState
        GfnDataSelect = 0
        ' RstrReadData is cleared before any work, so after a wait that yields status 25, or after
        ' a failed read, the caller gets an empty string.
        RstrReadData = ""

        Try
            ' When GfnSetRetryFlag reports that it had to wait, the read is skipped and status 25
            ' is returned instead.
            If GfnSetRetryFlag(VstrTblName) = True Then
                'データ処理中の場合
                GfnDataSelect = 25
            Else
                GfnDataSelect = RclsAmsDB.GfnDataSelect(VstrTblName _
                                                            , VintIndexNo _
                                                            , VstcIndexSelectInfo _
                                                            , VenmCompPara _
                                                            , VenmReadMode _
                                                            , RstrReadData
                                                            )
            End If

            Select Case GfnDataSelect
                ' These statuses return to the caller unchanged, and the caller must tell them
                ' apart. Any other status shows an error box and requests Application.Exit, after
                ' CancelAsync on the worker when one was passed. Application.Exit does not stop
                ' this method, so the status is still returned.
                Case 0, 16, 17, 23, 24, 25
                    '成功終了、排他がかかっている状態

                Case Else
                    Dim strMsg As String
                    strMsg = "エラーが発生しました。プログラムを終了します。"
                    MsgBox(strMsg, MsgBoxStyle.Critical, "エラー")
                    If MobjBackgroundWorker Is Nothing Then
                        Application.Exit()
                    Else
                        MobjBackgroundWorker.CancelAsync()
                        Application.Exit()
                    End If
            End Select

        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Byte-array counterpart of the string overload, whose output can be passed to GfnCovImagData.
    ''' The wait, the accepted status list and the exit handling are the same, and the output starts
    ''' as Nothing.
    ''' </summary>
    Public Function GfnDataSelect( _
                      ByRef RclsAmsDB As AMSDatabase.AMSDatabase _
                      , VstrTblName As String _
                      , VintIndexNo As UInt16 _
                      , VstcIndexSelectInfo() As AmsDb.AmsDb.SelectInfo _
                      , VenmCompPara As AmsDb.AmsDb.COMPPARE _
                      , VenmReadMode As AmsDb.AmsDb.READMODE _
                      , ByRef RbytReadData As Byte() _
                      , Optional ByRef MobjBackgroundWorker As BackgroundWorker = Nothing _
                      ) As Int32

        'RtnState
        GfnDataSelect = 0
        RbytReadData = Nothing

        Try
            If GfnSetRetryFlag(VstrTblName) = True Then
                'データ処理中の場合
                GfnDataSelect = 25
            Else
                GfnDataSelect = RclsAmsDB.GfnDataSelect(VstrTblName, VintIndexNo, VstcIndexSelectInfo, VenmCompPara, VenmReadMode, RbytReadData)
            End If

            Select Case GfnDataSelect
                Case 0, 16, 17, 23, 24, 25
                    '成功終了、排他がかかっている状態

                Case Else
                    Dim strMsg As String
                    strMsg = "エラーが発生しました。プログラムを終了します。"
                    MsgBox(strMsg, MsgBoxStyle.Critical, "エラー")
                    If MobjBackgroundWorker Is Nothing Then
                        Application.Exit()
                    Else
                        MobjBackgroundWorker.CancelAsync()
                        Application.Exit()
                    End If
            End Select

        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' データベースよりBytes配列データをBitmap型に変換する
    ''' </summary>
    ''' <param name="VbytImageData">Bytes配列データ</param>
    ''' <param name="RimgDestData">Bitmap型データ</param>
    ''' <returns>取得OK/NG</returns>
    ''' <remarks></remarks>
    Public Function GfnCovImagData(ByVal VbytImageData() As Byte, ByRef RimgDestData As Image) As Boolean

        'MemoryStreamを用いて、直接読み込む
        Dim objBitMap As Bitmap = Nothing

        GfnCovImagData = False
        RimgDestData = Nothing

        Try
            ' The bytes are copied into a MemoryStream and decoded. A second Bitmap is made from
            ' the first because a Bitmap built on a stream needs that stream open for its
            ' lifetime, and this stream is disposed when the Using block ends.
            Using flsSource As New IO.MemoryStream
                flsSource.Write(VbytImageData, 0, VbytImageData.Length)
                flsSource.Position = 0
                objBitMap = New Bitmap(flsSource)
                RimgDestData = New Bitmap(objBitMap)
                objBitMap.Dispose()
            End Using
            GfnCovImagData = True

        Catch ex As Exception
            ' Invalid image data or a Nothing array lands here: the error is logged through
            ' GsbError, the result is False, and RimgDestData stays Nothing.
            GfnCovImagData = False
            GsbError(ex.ToString)

        End Try
    End Function
#Region "リンクカーソルの設定"

    ''' <summary>
    ''' リンクカーソルの設定ON/OFF
    ''' </summary>
    ''' <param name="Rctrl">設定先オブジェクト（参照渡し）</param>
    ''' <param name="VisSet">True:リンクカーソル / False:標準のカーソル</param>
    ''' <remarks></remarks>
    Public Sub GsbSetLinkCursor(ByRef Rctrl As Control, VisSet As Boolean)

        ' Uses GcurCopyLink, a copy of the GcurLink cursor made at module load, so every control
        ' given the link look shares one cursor object.
        Try
            If VisSet Then
                'ON（リンクカーソルに設定）
                Rctrl.Cursor = GcurCopyLink
            Else
                'OFF（標準のカーソルに設定）
                Rctrl.Cursor = Cursors.Default
            End If

        Catch ex As Exception
            GsbError(ex.ToString)
            Throw ex
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' For statuses 23, 24 and 25, marks the form's RetryFlag and lets one pending paint message
    ''' through GsbCallWM_PAINT. The return value is True for every status.
    ''' </summary>
    Public Function GfnSetRetryFlag(ByRef Rfrm As frmUmaBase, VErrStatus As Int32) As Boolean
        Try
            Select Case VErrStatus
                Case 23, 24, 25 '排他/排他待ち/排他中の場合はペイントを行う
                    Rfrm.RetryFlag = True

                    GsbCallWM_PAINT()
                    Return True
                Case Else
                    Return True
            End Select

        Catch ex As Exception
            GsbError(ex.ToString)
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Returns True only after it has actually waited. It returns False at once, without waiting,
    ''' when WatchEvent is off, when GclsWatchEvent is Nothing, or for the UMA_CONFIG table.
    ''' </summary>
    Public Function GfnSetRetryFlag(VstrTableNm As String) As Boolean
        Try
            Dim blnWait As Boolean = False

            If WatchEvent = True Then
                'リトライ判定（共通）
                If GclsWatchEvent Is Nothing Then Exit Function '終了時に参照するとオブジェクトが存在せず例外発生する場合あり
                If VstrTableNm = "UMA_CONFIG" Then Exit Function 'イベントでは呼ばれないテーブルは対象としない

                ' Busy-waits while GfnIsCheckWatchEvent stays True, pumping the message queue with
                ' DoEvents on each pass so the UI keeps responding. Other event handlers can
                ' therefore run inside this loop.
                Do While GfnIsCheckWatchEvent()
                    blnWait = True

                    System.Windows.Forms.Application.DoEvents()
                Loop
            End If

            Return blnWait


        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Sub GsbCallWM_PAINT()
        Try
            Dim stcMsg As New MSG
            ' An hwnd of 0 asks for messages of any window on the calling thread. With min and max
            ' both set to WM_PAINT, only a paint message is taken, at most one per call, and it is
            ' then dispatched to its window procedure.
            If PeekMessage(stcMsg, 0, WM_PAINT, WM_PAINT, PeekMsgOption.PM_REMOVE) Then '"stcMsg.Msg"は必用ない 
                DispatchMessage(stcMsg)
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Managed signature for the Win32 PeekMessage; the MSG argument is ByRef so the native call
    ''' fills the caller's structure.
    ''' </summary>
    <DllImport("user32.dll", EntryPoint:="PeekMessage", SetLastError:=True)> _
    Private Function PeekMessage( _
     ByRef lpMsg As MSG _
     , ByVal hwnd As Int32 _
     , ByVal wMsgFilterMin As Int32 _
     , ByVal wMsgFilterMax As Int32 _
     , ByVal wRemoveMsg As PeekMsgOption _
     ) As Boolean
    End Function

    <DllImport("user32.dll", EntryPoint:="TranslateMessage", SetLastError:=True)> _
    Private Function TranslateMessage(ByRef lpMsg As MSG) As Boolean
    End Function

    ''' <summary>
    ''' Sends the message retrieved by PeekMessage to its window procedure; GsbCallWM_PAINT ignores
    ''' the Int32 result.
    ''' </summary>
    <DllImport("user32.dll", EntryPoint:="DispatchMessage", SetLastError:=True)> _
    Private Function DispatchMessage(ByRef lpMsg As MSG) As Int32
    End Function

End Module
