' Edits the application settings: the default search conditions (race type, venue, sort order),
' the folder that holds the database behind JRAVANDBFolder, and the startup screen. On load it
' binds four combo boxes, shows the current global values, and opens the settings database through
' clsUmaDb; failure sets Status False and closes. Save validates the folder, then builds a new
' database, moves the old folder's contents, or does neither. A move runs on BackgroundWorker1
' while a modal frmCFG0000 shows progress. The settings are written through clsUMA_CONFIG only
' after that step succeeds.
Imports System.IO

Public Class frmCFG0010

    Private MintLoadKbn As Integer   '初期表示種別 0:設定更新時 1:ライセンス認証直後
    Private MblnStatus As Boolean

    ''' <summary>
    ''' Working copies of the entered values. MsbInitForm seeds them from the globals,
    ''' MfnCheckInputData refreshes them from the controls, and MfnSetConfigData writes them back.
    ''' </summary>
    Private MintRaceShubetsu As Integer '検索条件　レース種別
    Private MintKeibajo As Integer      '検索条件　競馬場
    Private MintSearchSort As Integer   '検索条件　並び順
    Private MstrFolder As String        'JRA-VAN用データベース格納フォルダ
    Private MintInitDispForm As Integer '起動メニュー

    ''' <summary>
    ''' Progress dialog created in cmdSave_Click, updated from the worker thread through
    ''' GsbRefreshdCopyForm and GsbRefreshdCountForm, and closed and set to Nothing in
    ''' RunWorkerCompleted.
    ''' </summary>
    Private MfrmCFG0000 As frmCFG0000
    Private MblnSaveFolder As Boolean
    ''' <summary>
    ''' Reset at the start of every save and set only in BackgroundWorker1_RunWorkerCompleted, so a
    ''' move that never completes leaves it False.
    ''' </summary>
    Private MblnBgwSuccess As Boolean = False
    ''' <summary>
    ''' Folder in effect before the save. It is the source of a move, and the value that the Finally
    ''' blocks of MfnCheakDbFolder and MfnInitDB_JRAVAN put back into JRAVANDBFolder.
    ''' </summary>
    Private MstrSaveFolder As String
    ''' <summary>
    ''' Set only by the close button. FormClosing cancels any user-initiated close while it is
    ''' False.
    ''' </summary>
    Private MblnButtonClose As Boolean

    ''' <summary>
    ''' Delegate types used to marshal progress updates from the worker thread onto the form's
    ''' thread.
    ''' </summary>
    Delegate Sub GsbRefreshdCopyFormDelegate(ByVal VintCnt As Integer)
    Delegate Sub GsbRefreshdCountFormDelegate()
    Private RefreshdCopyForm As New GsbRefreshdCopyFormDelegate(AddressOf GsbRefreshdCopyForm)
    Private RefreshdCountForm As New GsbRefreshdCountFormDelegate(AddressOf GsbRefreshdCountForm)

    ''' <summary>
    ''' 初期表示種別
    ''' </summary>
    Public Property LoadKbn As Integer
        Get
            Return MintLoadKbn
        End Get
        Set(ByVal value As Integer)
            MintLoadKbn = value
        End Set
    End Property

    ''' <summary>
    ''' False marks a fatal database or save failure. FormClosing then calls GsbErrUmaNextDb.
    ''' </summary>
    Public Property Status As Boolean
        Get
            Return MblnStatus
        End Get

        Set(ByVal value As Boolean)
            MblnStatus = value

        End Set
    End Property

#Region "画面ロード時処理"
    ''' <summary>
    ''' 画面ロード時
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub frmCFG0010_Load(ByVal sender As Object, _
                                ByVal e As System.EventArgs) _
                                Handles MyBase.Load
        ' The combo boxes must be bound before MsbInitForm assigns SelectedValue, because a value
        ' can only be selected once a data source exists to match it against.
        Try

            'メンバー変数初期化
            Me.Status = True

            'コンボボックスリスト設定
            MsbSetCombBoxList()

            'フォームの初期表示
            MsbInitForm()

            '馬見NextDB初期化
            Dim blnRet As Boolean
            Dim intRet As Integer
            ' Opens the settings database in the UmaNextDb folder under the startup path. Success
            ' needs both a True result and intRet equal to 0.
            blnRet = GfnInitDBInfo(clsUmaDb, "UmaViewNext", Application.StartupPath & "\UmaNextDb", "馬見NextDB", intRet)

            'データベース情報を設定
            If Not blnRet Or intRet <> 0 Then
                ' Close raises FormClosing, where Status False leads to GsbErrUmaNextDb.
                Me.Status = False
                Me.Close()
                Exit Sub
            End If

        Catch ex As Exception
            GsbError(ex.ToString)
        End Try

    End Sub
#End Region

#Region "画面クロース処理"
    Private Sub frmCFG0010_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Try

            ' Cancels title-bar or keyboard closes unless cmdClose set MblnButtonClose first, so
            ' the unsaved-changes prompt cannot be bypassed that way.
            If e.CloseReason = CloseReason.UserClosing AndAlso Not MblnButtonClose Then
                e.Cancel = True
            End If

            'エラーの場合はアプリケーション終了
            If Me.Status = False Then
                GsbErrUmaNextDb()
            End If

        Catch ex As Exception
            GsbError(ex.ToString)
        End Try

    End Sub
#End Region

#Region "参照(フォルダ選択)押下時処理"
    ''' <summary>
    ''' 参照(フォルダ選択)押下時
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cmdFolder_Click(ByVal sender As Object, _
                                ByVal e As System.EventArgs) _
                                Handles cmdFolder.Click

        Try

            Dim strPath As String = ""
            Dim strPath2 As String = ""

            ' Finds the longest existing prefix of the typed path to open the picker in. For
            ' "C:\Data\Missing\Db\", "C:\" and "C:\Data\" exist but "C:\Data\Missing\" does not,
            ' so the loop stops with strpathFolder = "C:\Data\". If the very first segment does
            ' not exist, the raw text stays as the start folder.
            Dim strpathFolder As String = txtFolder.Text
            Dim strFolder() As String = txtFolder.Text.Split("\"c)
            For Each nowFolder As String In strFolder
                strPath2 = strPath2 & nowFolder & "\"

                If Not System.IO.Directory.Exists(strPath2) Then
                    Exit For
                End If
                strpathFolder = strPath2
            Next

            ' Falls back to the executable's folder when the result is blank.
            If strpathFolder.Trim = "" Then
                strpathFolder = System.IO.Path.GetDirectoryName(Application.ExecutablePath) & "\"
            End If

            '選択してもらう
            If GfnSelectFolder(Me, _
                "保存する場所を選択してください。", strpathFolder, strPath) Then

                ' strPath must be non-empty whenever GfnSelectFolder returns True; an empty string
                ' would throw here and be reported by the Catch. The trailing separator matches
                ' the form MfnCheckInputData gives, so folder comparisons work.
                If strPath.Chars(strPath.Length - 1) <> System.IO.Path.DirectorySeparatorChar Then
                    strPath = strPath + System.IO.Path.DirectorySeparatorChar
                End If

                txtFolder.Text = strPath

            End If

        Catch ex As Exception
            GsbError(ex.ToString)
        End Try
    End Sub
#End Region

#Region "保存押下時処理"
    ''' <summary>
    ''' 保存押下時
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cmdSave_Click(ByVal sender As Object, _
                              ByVal e As System.EventArgs) _
                            Handles cmdSave.Click

        Try

            Dim blnRet As Boolean = True
            Dim blnRet2 As Boolean = True
            Dim strMsg As String = ""

            ' Snapshots the current folder before anything changes it; it is both the move source
            ' and the rollback value.
            MblnBgwSuccess = False
            MstrSaveFolder = JRAVANDBFolder

            Me.Cursor = Cursors.WaitCursor

            'データの入力チェック
            Call MfnCheckInputData()

            If MstrFolder = "" Then
                strMsg = "データ保存場所が未入力です。"
                MsgBox(strMsg, MsgBoxStyle.Critical, "エラー")
                blnRet2 = False
                txtFolder.Focus()

            Else
                ' Limits the folder by its Shift_JIS byte length rather than its character count.
                ' Half-width characters take 1 byte and full-width ones 2, so 128 full-width
                ' characters (256 bytes) are rejected.
                If System.Text.Encoding.GetEncoding("Shift_JIS").GetByteCount(MstrFolder) > 255 Then
                    strMsg = "データ保存場所が255文字(半角)を超えているため" & vbCrLf _
                    & "保存ができません。"
                    MsgBox(strMsg, MsgBoxStyle.Information, "エラー")
                    blnRet2 = False
                    txtFolder.Focus()

                ElseIf Not MfnCheakDbFolder(MstrFolder, strMsg) Then
                    MsgBox(strMsg, MsgBoxStyle.Information, "情報")
                    blnRet2 = False
                    txtFolder.Focus()
                End If
            End If

            If blnRet2 Then
                strMsg = "設定内容を保存しますか？"
                ' DefaultButton2 makes No the default answer.
                If MsgBox(strMsg, MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "確認") = MsgBoxResult.Yes Then
                    Me.Cursor = Cursors.WaitCursor
                    ' Three cases. With LoadKbn 1 and no stored folder, a fresh database is built
                    ' in MstrFolder and GblnDBConverFlg is set. If the folder changed, the data is
                    ' moved. If it is unchanged, the code goes straight to writing the settings.
                    If MintLoadKbn = 1 And MstrSaveFolder = "" Then
                        blnRet = MfnInitDB_JRAVAN()
                        GblnDBConverFlg = True

                    ElseIf MstrFolder <> MstrSaveFolder Then

                        ' The worker starts before the dialog exists, but its first UI update is
                        ' marshalled with Invoke. That update can only run once ShowDialog below
                        ' starts pumping messages, by which time MfrmCFG0000 has been assigned.
                        BackgroundWorker1.RunWorkerAsync()

                        MfrmCFG0000 = New frmCFG0000
                        MfrmCFG0000.DialogResult = DialogResult.Cancel
                        MfrmCFG0000.Text = "変更先へのデータ移動中"
                        ' Maximum starts at 0 and is raised by the file count that
                        ' GsbRefreshdCopyForm reports.
                        MfrmCFG0000.prgInit.Maximum = 0
                        MfrmCFG0000.prgInit.Value = 0
                        MfrmCFG0000.GfnSetlblItem("移動元：" & MstrSaveFolder)
                        MfrmCFG0000.GfnSetlblStatus("移動先：" & MstrFolder)
                        MfrmCFG0000.ShowDialog(Me)

                        ' A failed move puts the old folder back into JRAVANDBFolder and skips
                        ' writing every setting.
                        If Not MblnBgwSuccess Then
                            blnRet = False
                            JRAVANDBFolder = MstrSaveFolder
                        End If
                    End If

                    If blnRet Then
                        ' Failing to write the settings is fatal: Status is set False and the form
                        ' closes.
                        blnRet = MfnSetConfigData(strMsg)

                        If blnRet Then
                            MsgBox("設定内容を保存しました。", MsgBoxStyle.Information, "情報")

                        Else
                            Me.Status = False
                            Me.Close()
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            GsbError(ex.ToString)
            ' Any exception during saving is treated as fatal in the same way.
            Me.Status = False
            Me.Close()
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
#End Region

#Region "閉じる押下時処理"
    ''' <summary>
    ''' 閉じる押下時
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cmdSentaku_Click(ByVal sender As Object, _
                                 ByVal e As System.EventArgs) _
                                 Handles cmdClose.Click
        Try
            Dim blnCancel As Boolean = False
            Dim strMsg As String
            Dim umuResult As MsgBoxResult

            ' True means at least one value differs from the globals; only then does the user have
            ' to confirm discarding it.
            If MfnCheckInputData() Then

                If MintLoadKbn = 0 Then
                    strMsg = "設定内容が保存されていません。保存しないで閉じますか？"
                Else
                    strMsg = "設定内容が保存されていません。保存しないで閉じますか？"
                End If

                umuResult = MsgBox(strMsg, MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "確認")

                ' Answering No keeps the form open.
                If umuResult = MsgBoxResult.No Then
                    blnCancel = True
                End If
            End If

            If Not blnCancel Then
                ' Lets FormClosing accept this close.
                MblnButtonClose = True

                Me.Close()

            End If

        Catch ex As Exception
            GsbError(ex.ToString)
        End Try
    End Sub
#End Region

#Region "コンボボックス選択用データソース設定処理"
    ''' <summary>
    ''' コンボボックス選択用データソース設定
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub MsbSetCombBoxList()
        ' Each combo is bound to a DataTable with CODE and NAME columns, so SelectedValue reads
        ' and writes the CODE.
        cmbRaceShubetsu.DataSource = GfnMakeCombo_Grade()
        cmbRaceShubetsu.DisplayMember = "NAME"
        cmbRaceShubetsu.ValueMember = "CODE"

        cmbKeibajo.DataSource = GfnMakeCombo_Kyogijo()
        cmbKeibajo.DisplayMember = "NAME"
        cmbKeibajo.ValueMember = "CODE"

        cmbSort.DataSource = GfnMakeCombo_Sort()
        cmbSort.DisplayMember = "NAME"
        cmbSort.ValueMember = "CODE"

        cmbInitDispForm.DataSource = GfnMakeCombo_InitDisp()
        cmbInitDispForm.DisplayMember = "NAME"
        cmbInitDispForm.ValueMember = "CODE"

    End Sub
#End Region

#Region "各コンボボックス・テキストボックス初期表示処理"
    ''' <summary>
    ''' テキストボックス及びコンボボックス初期選択
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub MsbInitForm()

        Try
            'コンボボックス設定(検索条件)
            cmbRaceShubetsu.SelectedValue = RaceShubetsu
            cmbKeibajo.SelectedValue = Keibajo
            cmbSort.SelectedValue = SearchSort

            'テキストボックス設定
            txtFolder.Text = JRAVANDBFolder

            ' When no folder is stored, the box shows a default JVDataDb folder under the
            ' executable, but MstrFolder keeps the empty stored value. As a result,
            ' MfnCheckInputData counts that default as a change, and closing asks for
            ' confirmation.
            If txtFolder.Text = "" Then
                txtFolder.Text = System.IO.Path.GetDirectoryName(Application.ExecutablePath) & "\JVDataDb\"
            End If

            'コンボボックス設定(起動時表示画面)
            cmbInitDispForm.SelectedValue = InitDispForm

            MintRaceShubetsu = RaceShubetsu  '初期
            MintKeibajo = Keibajo
            MintSearchSort = SearchSort
            MstrFolder = JRAVANDBFolder
            MintInitDispForm = InitDispForm

        Catch ex As Exception
            ' Rethrows to frmCFG0010_Load, whose Catch reports it.
            Throw ex
        End Try

    End Sub
#End Region

#Region "入力情報チェック処理"
    ''' <summary>
    ''' 入力情報チェック
    ''' </summary>
    ''' <remarks></remarks>
    Private Function MfnCheckInputData() As Boolean

        Try

            '関数の戻り値を初期化
            MfnCheckInputData = False

            '入力情報を取得
            MintRaceShubetsu = cmbRaceShubetsu.SelectedValue '検索条件 レース種別
            MintKeibajo = cmbKeibajo.SelectedValue           '検索条件 競馬場
            MintSearchSort = cmbSort.SelectedValue           '検索条件 並び順
            ' An empty box makes Chars(-1) throw below, and the exception reaches the caller's
            ' Catch. Otherwise a trailing separator is ensured, so "C:\Db" and "C:\Db\" compare
            ' equal to a stored "C:\Db\".
            MstrFolder = txtFolder.Text.Trim.ToString        'jRA-VAN用データベース格納フォルダ

            If MstrFolder.Chars(MstrFolder.Length - 1) <> System.IO.Path.DirectorySeparatorChar Then
                MstrFolder = MstrFolder + System.IO.Path.DirectorySeparatorChar
            End If

            MintInitDispForm = cmbInitDispForm.SelectedValue '起動メニュー

            '初期データと入力データを比較
            If MintRaceShubetsu = RaceShubetsu AndAlso _
               MintKeibajo = Keibajo AndAlso _
               MintSearchSort = SearchSort Then

                If MstrFolder = JRAVANDBFolder AndAlso _
                   MintInitDispForm = InitDispForm Then
                Else
                    '違う場合
                    MfnCheckInputData = True
                End If

            Else
                '違う場合
                MfnCheckInputData = True
            End If

        Catch ex As Exception
            Throw ex
        End Try

    End Function
#End Region

#Region "設定情報書込処理"
    ''' <summary>
    ''' 設定情報書込
    ''' </summary>
    ''' <param name="RstrMsg"></param>
    ''' <remarks></remarks>
    Private Function MfnSetConfigData(ByRef RstrMsg As String) As Boolean

        Try

            '返り値の初期値設定
            MfnSetConfigData = True
            RstrMsg = ""

            '検索条件　レース種別書込
            If clsUMA_CONFIG.GfnSetData(clsUmaDb, "環境設定", "検索条件", "レース種別", MintRaceShubetsu.ToString) Then
                RaceShubetsu = MintRaceShubetsu.ToString
            Else
                MfnSetConfigData = False
            End If

            '検索条件　競馬場
            If MfnSetConfigData And clsUMA_CONFIG.GfnSetData(clsUmaDb, "環境設定", "検索条件", "競馬場", MintKeibajo.ToString) Then
                Keibajo = MintKeibajo.ToString
            Else
                MfnSetConfigData = False
            End If

            '検索条件　並び順
            If MfnSetConfigData And clsUMA_CONFIG.GfnSetData(clsUmaDb, "環境設定", "検索条件", "並び順", MintSearchSort.ToString) Then
                SearchSort = MintSearchSort.ToString
            Else
                MfnSetConfigData = False
            End If

            'JRA-VAN用データベース保存フォルダの保存
            MblnSaveFolder = True
            If MfnSetConfigData And clsUMA_CONFIG.GfnSetData(clsUmaDb, "環境設定", "JRA-VAN用データベース", "格納フォルダ", MstrFolder) Then
                JRAVANDBFolder = MstrFolder
                ' The clsJvnDb path is switched together with the global so both point at the
                ' saved folder.
                clsJvnDb.FolderPath = MstrFolder
            Else

                MfnSetConfigData = False

                MblnSaveFolder = False
            End If

            '起動メニュー
            If clsUMA_CONFIG.GfnSetData(clsUmaDb, "環境設定", "起動時表示画面", "画面", MintInitDispForm) Then
                InitDispForm = MintInitDispForm  '起動メニュー
            Else
                MfnSetConfigData = False
            End If

        Catch ex As Exception
            Throw ex
        End Try

    End Function
#End Region

#Region "フォルダコピー処理"
    ''' <summary>
    ''' フォルダコピー処理
    ''' </summary>
    ''' <param name="VstrSourceDirName"></param>
    ''' <param name="VstrDestDirName"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function MfnCopyDirectory(ByVal VstrSourceDirName As String, _
                                      ByVal VstrDestDirName As String) As Boolean
        Dim blnCopied As Boolean

        Try

            MfnCopyDirectory = True
            blnCopied = False

            '戻り値用変数を設定
            Dim udtFolder() As String
            Dim udtFile() As String

            ' Recreates every subfolder under the destination by swapping the source text for the
            ' destination text. With source "C:\Old\" and destination "D:\New\", "C:\Old\sub\x"
            ' becomes "D:\New\sub\x".
            udtFolder = System.IO.Directory.GetDirectories(VstrSourceDirName, _
                                                           "*", _
                                                           System.IO.SearchOption.AllDirectories)

            For Each sourceFolder As String In udtFolder
                System.IO.Directory.CreateDirectory(sourceFolder.Replace(VstrSourceDirName, VstrDestDirName))
            Next

            '移行後のフォルダがなければ作成する
            If Not System.IO.Directory.Exists(VstrDestDirName) Then
                System.IO.Directory.CreateDirectory(VstrDestDirName)
            End If

            '移行後のパスの最後に「\」がない場合でも付加する
            If VstrDestDirName.Chars(VstrDestDirName.Length - 1) <> System.IO.Path.DirectorySeparatorChar Then
                VstrDestDirName = VstrDestDirName + System.IO.Path.DirectorySeparatorChar
            End If

            'コピー元とコピー先でファイル名の一覧を取得して
            udtFile = System.IO.Directory.GetFiles(VstrSourceDirName, _
                                                   "*", _
                                                   System.IO.SearchOption.AllDirectories)

            ' Sets the progress total before any file is copied; the call is marshalled to the
            ' form's thread.
            GsbRefreshdCopyForm(udtFile.Count)

            For Each sourceFile As String In udtFile
                'コピー先のファイル名を生成する()        
                System.IO.File.Copy(sourceFile, sourceFile.Replace(VstrSourceDirName, VstrDestDirName), True)

                GsbRefreshdCountForm()
            Next

            '上で正常にコピーできた前提
            'アーカイブ移行元ディレクトリを削除する
            blnCopied = True

            For Each sourceFolder As String In udtFolder.Reverse()
                ' Keeps a subfolder that is the destination itself. With source "C:\Db\" and
                ' destination "C:\Db\New\", the subfolder "C:\Db\New" plus a separator equals the
                ' destination and is not deleted.
                If VstrDestDirName <> sourceFolder & Path.DirectorySeparatorChar Then
                    'コピー先と元のフォルダが同じ場合削除を行わない
                    System.IO.Directory.Delete(sourceFolder, True)
                End If
            Next

            ' In the nested example, "C:\Db\New\" contains "C:\Db\", so the source root is kept.
            If VstrDestDirName.IndexOf(VstrSourceDirName, StringComparison.Ordinal) = -1 Then
                'コピー先のパスにコピー元のパスの文字列が含まれている場合は、削除を行わない
                System.IO.Directory.Delete(VstrSourceDirName, True)
            End If

        Catch ex As Exception

            ' A failure before the copy finished is rethrown; DoWork catches it and reports 999.
            If Not blnCopied Then
                MfnCopyDirectory = False
                Throw ex
            End If

        End Try

    End Function
#End Region

#Region "JRAVANデータベース格納フォルダチェック処理"
    ''' <summary>
    ''' JRAVANデータベース格納フォルダチェック
    ''' </summary>
    ''' <param name="VstrFolder"></param>
    ''' <param name="RstrMsg"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function MfnCheakDbFolder(ByVal VstrFolder As String, _
                                      ByRef RstrMsg As String) As Boolean

        ' A throwaway database object used only to probe the candidate folder.
        Dim clsDbFolder As New AMSDatabase.AMSDatabase
        Dim intRet As Integer

        Try
            MfnCheakDbFolder = True
            intRet = 0
            Dim blnRet As Boolean = True

            '初期化
            RstrMsg = ""

            ' A folder that does not exist yet passes the check.
            If Directory.Exists(VstrFolder) Then

                ' GfnInitDBInfo works against JRAVANDBFolder, so the global is pointed at the
                ' candidate for the probe and restored in Finally, even on an exception.
                JRAVANDBFolder = MstrFolder
                blnRet = GfnInitDBInfo(clsDbFolder, "馬見Next", JRAVANDBFolder, "馬見Next", intRet)

                ' A successful open means an existing database, which is accepted. intRet -1 means
                ' the folder holds other data and is rejected. Any other result is accepted only
                ' if the folder has no files and no subfolders.
                If blnRet And intRet = 0 Then

                ElseIf intRet = -1 Then

                    MfnCheakDbFolder = False
                    RstrMsg = "保存場所にJV-Link以外のデータが存在するため" & vbCrLf _
                        & "保存できません。"

                Else
                    Dim udtFile() As String
                    Dim intTotalFileCnt As Long
                    Dim intTotalFolderCnt As Long

                    udtFile = System.IO.Directory.GetFiles(VstrFolder, _
                                                              "*", _
                                                              System.IO.SearchOption.AllDirectories)

                    intTotalFileCnt = udtFile.Count

                    If udtFile.Count <> 0 Then
                        MfnCheakDbFolder = False
                        RstrMsg = "保存場所にフォルダ・ファイルが存在するため" & vbCrLf _
                            & "保存できません。"
                    End If

                    Dim udtFolder() As String

                    udtFolder = System.IO.Directory.GetDirectories(VstrFolder, _
                                                              "*", _
                                                              System.IO.SearchOption.AllDirectories)

                    intTotalFolderCnt = udtFolder.Count

                    If Not intTotalFolderCnt = 0 Then
                        MfnCheakDbFolder = False
                        RstrMsg = "保存場所にフォルダ・ファイルが存在するため" & vbCrLf _
                            & "保存できません。"
                    End If
                End If
            End If

        Catch ex As Exception
            MfnCheakDbFolder = False
            Throw ex
        Finally
            JRAVANDBFolder = MstrSaveFolder
            clsDbFolder = Nothing

        End Try

    End Function
#End Region

#Region "中断時 ファイル削除処理"
    Private Function MfnDeleteFile(ByVal VstrDestDirName As String) As Boolean
        Try
            MfnDeleteFile = True

            '戻り値用変数を設定
            Dim udtFolder() As String
            Dim udtFile() As String

            ' Removes what a failed move left in the destination: every file first, then the
            ' subfolders one by one. Directory.Delete without the recursive flag throws if a
            ' folder is still not empty.
            udtFile = System.IO.Directory.GetFiles(VstrDestDirName, "*", System.IO.SearchOption.AllDirectories)
            udtFolder = System.IO.Directory.GetDirectories(VstrDestDirName, "*", System.IO.SearchOption.AllDirectories)

            For Each sourceFile As String In udtFile
                System.IO.File.Delete(sourceFile)
            Next

            For Each sourceFolder As String In udtFolder.Reverse()
                If VstrDestDirName = sourceFolder Then
                    Continue For
                End If

                System.IO.Directory.Delete(sourceFolder)
            Next

        Catch ex As Exception
            MfnDeleteFile = False
            Throw ex
        End Try
    End Function
#End Region

#Region "馬見NextDB初期化処理"
    ''' <summary>
    ''' 馬見NextDB初期化
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function MfnInitDB_JRAVAN() As Boolean
        Dim frmUmaUpdate As JvLinkConnect.frmJvLinkDll
        Dim intRet As Integer = 0

        MfnInitDB_JRAVAN = False

        ' The helpers read JRAVANDBFolder, so it is pointed at the new folder for this call.
        ' Finally restores MstrSaveFolder, which is always "" on this path, and MfnSetConfigData
        ' later sets the real value.
        JRAVANDBFolder = MstrFolder

        Try
            'JRAVANのデータベースを削除する
            GfnDeleteDB_UmaViewNext(MstrFolder)

            'JRA-VANデータベース初期化
            frmUmaUpdate = New JvLinkConnect.frmJvLinkDll
            frmUmaUpdate.DbPath = JRAVANDBFolder
            frmUmaUpdate.JvLinkSID = "<JVLINK_SOFTWARE_ID>"

            ' The result of the database check becomes the return value. The helper form is closed
            ' and disposed right after.
            MfnInitDB_JRAVAN = frmUmaUpdate.GfnDatabaseCheck()

            frmUmaUpdate.Close()
            frmUmaUpdate.Dispose()

            If MfnInitDB_JRAVAN Then
                'データベース情報を設定
                Dim intRet2 As Integer = -1
                intRet2 = GfnInitDBInfo(clsJvnDb, "馬見Next", JRAVANDBFolder, "馬見Next", intRet)
                ' When the check succeeds, the overall result is whether the indexes were added.
                MfnInitDB_JRAVAN = GfnAddIndex_JRAVAN()
            End If

        Catch ex As Exception
            ' Any exception is logged, reported to the user and returned to the caller as False.
            GsbError(ex.ToString)
            MsgBox("データベースの作成に失敗したため" & vbCrLf & "保存できません。", MsgBoxStyle.Critical, "エラー")
            MfnInitDB_JRAVAN = False
        Finally
            JRAVANDBFolder = MstrSaveFolder
            frmUmaUpdate = Nothing
        End Try

    End Function
#End Region

#Region "マニュアルBgw処理"

    Private Sub BackgroundWorker1_DoWork(ByVal sender As Object, _
                                         ByVal e As System.ComponentModel.DoWorkEventArgs) _
                                         Handles BackgroundWorker1.DoWork
        ' Runs on the worker thread. e.Result is 0 for success and 999 for any failure, and
        ' RunWorkerCompleted branches on it.
        Try
            '成功の場合は返り値は0
            e.Result = 0

            'JRA-VANDBフォルダを移動する
            If Not MfnCopyDirectory(MstrSaveFolder, MstrFolder) Then
                e.Result = 999
                BackgroundWorker1.CancelAsync()
            End If

        Catch ex As Exception
            e.Result = 999
            BackgroundWorker1.CancelAsync()

            GsbError(ex.ToString)
        End Try
    End Sub

    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As Object, _
                                                     ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) _
                                                     Handles BackgroundWorker1.RunWorkerCompleted
        Try
            ' Closing the progress form ends the ShowDialog in cmdSave_Click. That call cannot
            ' return until this handler returns, so cmdSave_Click sees the flag set below. It
            ' becomes True only when the move completed and this handler ran to the end.

            MfrmCFG0000.Close()
            MfrmCFG0000.Dispose()
            MfrmCFG0000 = Nothing

            '異常終了の場合
            If e.Result = 999 Then

                Dim strMsg As String = "変更先への移行に失敗したため" & vbCrLf _
                                  & "保存できません。"
                MsgBox(strMsg, MsgBoxStyle.Critical, "エラー")
                MblnBgwSuccess = False
                ' Removes the partial copy from the new folder.
                MfnDeleteFile(MstrFolder)

            Else
                MblnBgwSuccess = True
            End If

        Catch ex As Exception
            GsbError(ex.ToString)
        End Try

    End Sub

    Public Sub GsbRefreshdCopyForm(ByVal VintCnt As Integer)
        Try
            ' Called from the worker thread, it re-enters itself on the form's thread through a
            ' synchronous Invoke, so the worker waits until the dialog is updated.
            If Me.InvokeRequired Then
                Dim RefreshdCountForm As New GsbRefreshdCopyFormDelegate(AddressOf GsbRefreshdCopyForm)
                Me.Invoke(RefreshdCountForm, New Object() {VintCnt})
                Exit Sub
            End If

            ' Adds to Maximum instead of replacing it. From 0 with 120 files, the label shows "0 /
            ' 120".
            MfrmCFG0000.prgInit.Maximum = MfrmCFG0000.prgInit.Maximum + VintCnt
            MfrmCFG0000.lblCount.Text = MfrmCFG0000.prgInit.Value & " / " & MfrmCFG0000.prgInit.Maximum.ToString
            MfrmCFG0000.Refresh()

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Sub GsbRefreshdCountForm()
        Try
            If Me.InvokeRequired Then
                Dim RefreshdCountForm As New GsbRefreshdCountFormDelegate(AddressOf GsbRefreshdCountForm)
                Me.Invoke(RefreshdCountForm)
                Exit Sub
            End If

            ' One step per copied file. After 3 files the label reads "3 / 120"; Value reaches
            ' Maximum exactly when the last listed file is copied.
            MfrmCFG0000.prgInit.Value = MfrmCFG0000.prgInit.Value + 1
            MfrmCFG0000.lblCount.Text = MfrmCFG0000.prgInit.Value & " / " & MfrmCFG0000.prgInit.Maximum.ToString
            MfrmCFG0000.Refresh()

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

#End Region

#Region "コンボボックス読込処理"
    ''' <summary>
    ''' 起動時表示画面コンボボックス用データテーブル生成処理
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GfnMakeCombo_InitDisp() As DataTable
        Dim dtRet As DataTable

        ' CODE is typed Integer to match the combo's ValueMember. InitDispForm must hold 1 or 2
        ' for an item to appear selected.
        dtRet = New DataTable
        dtRet.Columns.Add("CODE", GetType(Integer))
        dtRet.Columns.Add("NAME", GetType(String))

        dtRet.Rows.Add(1, "開催スケジュール")
        dtRet.Rows.Add(2, "レース情報")

        Return dtRet

    End Function
#End Region

End Class
