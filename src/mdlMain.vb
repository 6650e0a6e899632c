' Holds the startup entry point and the module-wide state of the program. main checks the
' executable name and for another running instance, then MfnCheckInitDB prepares the local
' database, the settings and the race database behind a splash form before Application.Run shows
' frmUmaMain. The GsbExecWatchEvent family creates, starts and stops GclsWatchEvent, a hidden form
' for real-time events whose three handlers here redraw the main form and show or close a topmost
' wait form through GsbDispFrmWait. GsbError logs every error, and shows a message box only when
' DBG_ErrDisp was passed on the command line.
Option Explicit On

Imports System.Runtime.InteropServices
Imports UmaJVData
Imports UmaJVData.clsFunc
Imports UmaJVData.clsDataSet.JVData_Struct
Imports UmaJVData.JVData_IndexInf.ClsJVDataIndex
Imports AmsDb.AmsDb.FieldInfo
Imports AMSBase
Imports AMSControl

Public Module mdlMain

	Public Const APP_NAME As String = "馬見Next"
	Public Const APP_DBNAME As String = "馬見NextDB"
    ''' <summary>
    ''' Passed as JvLinkSID to every frmJvLinkDll and frmJvWatchEvent instance created here, so each
    ''' connection identifies itself the same way.
    ''' </summary>
    Public Const JVLINK_SID As String = "SAXXXXXX/SDXXXXXX/UmaViewNext/Ver.1.5.0"

    '起動モジュール
    Public Const EXE_NAME As String = "UmaViewNext.exe"

    ' ShowWindowAsync関数に渡す定数
    Public Const SW_RESTORE As Integer = 9             ' 以前の大きさに戻す

    ''' <summary>
    ''' Win32 imports used only by MsbWakeupWindow to restore, raise and recentre the window of an
    ''' instance that is already running.
    ''' </summary>
    <DllImport("user32")> _
    Private Function SetForegroundWindow(ByVal hWnd As IntPtr) As Boolean
    End Function

    <DllImport("user32")> _
    Private Function ShowWindowAsync(ByVal hWnd As IntPtr, ByVal nCmdShow As Integer) As Boolean
    End Function

    <DllImport("user32")> _
    Private Function IsIconic(ByVal hWnd As IntPtr) As Boolean
    End Function

    <DllImportAttribute("user32")> _
    Private Function MoveWindow(ByVal hwnd As IntPtr, _
                              ByVal x As Integer, ByVal y As Integer, _
                              ByVal nWidth As Integer, ByVal nHeight As Integer, _
                              ByVal bRepaint As Integer) As Integer
        '関数宣言
    End Function

    <DllImport("user32.dll", CharSet:=CharSet.Auto)> _
    Private Function GetWindowRect(ByVal hWnd As IntPtr, ByRef lpRect As RECT) As Boolean
    End Function

    '定数の定義
    Public Const DATAID_0B12 As String = "0B12"
	Public Const DATAID_0B11 As String = "0B11"
	Public Const DATAID_0B16 As String = "0B16"

	''' <summary>
	''' Startup kinds: 0 normal, 1 normal with data import, 2 quick start for real-time data.
	''' </summary>
	Public Const STARTUP_NORMAL As Integer = 0		 '起動区分（0:通常起動）
	Public Const STARTUP_LOAD As Integer = 1		 '起動区分（1:通常起動（反転データ取込））
	Public Const STARTUP_SELECT As Integer = 2		 '起動区分（2:速報起動）

	Public GfrmOpening As frmUmaOpening
	Public GfrmUmaMain As frmUmaMain
    ''' <summary>
    ''' Declared WithEvents, so the three Handles subs below are attached whenever an instance is
    ''' assigned and detached when it is set to Nothing.
    ''' </summary>
    Public WithEvents GclsWatchEvent As JvLinkConnect.frmJvWatchEvent        '速報データイベントクラス

	Public GobjFrmWait As frmWait							       '待機中フォーム
	''' <summary>
	''' Set once the user has been told about a data-file conversion, so that MfnInitDB_JRAVAN does
	''' not show the same message a second time.
	''' </summary>
	Public GblnDBConverFlg As Boolean = False	               '馬見データベース変換フラグ
    '[2017/08/10] データ移行の制御
    Public GblnDataTransFlg As Boolean                         'データ移行実行フラグ 

	''' <summary>
	''' True only when main found DBG_ErrDisp on the command line; it makes GsbError show message
	''' boxes and skips the duplicate-instance check.
	''' </summary>
	Private MblnErrMsgDispFlag As Boolean = False			   'エラーメッセージ表示フラグ

	''' <summary>
	''' Tracks whether the wait form is shown: False means the next GsbDispFrmWait call opens it,
	''' True means the next call closes it.
	''' </summary>
	Public GblnRealMsgDispFlag As Boolean = False		       '待機中フォームの表示フラグ
	Private FrmWaitRealTime As New GsbFrmWaitRealTimeDelegate(AddressOf GsbDispFrmWait)

	''' <summary>
	''' Same field order as the Win32 RECT structure, so GetWindowRect can fill it directly through
	''' ByRef.
	''' </summary>
	Private Structure RECT
		Dim Left As Integer
		Dim Top As Integer
		Dim Right As Integer
		Dim Bottom As Integer
	End Structure

	''' <summary>
	''' 速報窓口イベントファイル再取得表示判断 イベントファイル再取得開始
	''' </summary>
	''' <param name="sender">[I/ ]イベント発生元</param>
	''' <param name="e">[I/ ]イベントデータ</param>
	''' <remarks></remarks>
	''' <history>1.5.0.0 2015.07.15</history>
	Private Sub mfrmDL_RealTimeWaitFormOpenEvent(ByVal sender As Object, ByVal e As System.EventArgs, ByVal EventName As String) Handles GclsWatchEvent.JvRealTimeWaitFormOpenEvent

		' Opens the wait form once per burst of events; while the flag is already True the handler
		' does nothing, so repeated events create no extra forms.
		Try
			If GblnRealMsgDispFlag Then								         ' 2015.07.23 高速化対応
				Exit Try
			End If

			' With the flag False, GsbDispFrmWait creates and shows the form; the flag turns True
			' only when that call reports success.
			If GsbDispFrmWait(GblnRealMsgDispFlag) = True Then				 ' 「確認中」フォーム表示
				GblnRealMsgDispFlag = True
			End If

		Catch ex As Exception
			GsbError(ex.ToString())
		End Try
	End Sub

	''' <summary>
	''' 速報窓口イベントファイル再取得表示判断 イベント取得
	''' </summary>
	''' <param name="sender">[I/ ]イベント発生元</param>
	''' <param name="e">[I/ ]イベントデータ</param>
	''' <remarks></remarks>
	''' <history>1.5.0.0 2015.07.15</history>
	Private Sub mfrmDL_RealTimeEvent(ByVal sender As Object, ByVal e As System.EventArgs, _
																ByVal EventName As String, ByVal DataId As String) Handles GclsWatchEvent.JvRealTimeEvent
		' Runs for each received data event, then always tries to close the wait form in Finally,
		' even when the reload throws.
		Try
			' ----------------------------------------------------------------------
			' 速報窓口イベント受信処理											
			' mfrmDataListRealTimeで使用する場合の処理								
			'	１：データリスト上の表示を再描画								
			' ----------------------------------------------------------------------
			If Not GfnIsCheckWatchEvent() Then                               '速報受信が動いていて－＞送信元のインスタンスも動いている状態処理を継続する
				GfrmUmaMain.GsbRealtimeFormReload(DataId)				   '速報データベース再表示処理
			End If

		Catch ex As Exception
			GsbError(ex.ToString())
		Finally
			' AndAlso means GsbDispFrmWait(True) runs only when the form is flagged as open; it
			' closes the form and the flag returns to False.
			If GblnRealMsgDispFlag AndAlso GsbDispFrmWait(GblnRealMsgDispFlag) = True Then				 ' 確認中を指定している場合は非表示（既に画面を表示していた場合は表示しない）
				GblnRealMsgDispFlag = False
			End If
		End Try
	End Sub

	''' <summary>
	''' 速報窓口イベントファイル読込終了表示判断 イベントファイル再取得終了
	''' </summary>
	''' <param name="sender">[I/ ]イベント発生元</param>
	''' <param name="e">[I/ ]イベントデータ</param>
	''' <remarks></remarks>
	Private Sub mfrmDL_RealTimeWaitFormCloseEvent(ByVal sender As Object, ByVal e As System.EventArgs, _
																  ByVal EventName As String) Handles GclsWatchEvent.JvRealTimeWaitFormCloseEvent
		' The Try is empty, so only the Finally does work: it closes the wait form when the
		' watcher signals that the reload has ended.
		Try
		Catch ex As Exception
			GsbError(ex.ToString())
		Finally
			If GblnRealMsgDispFlag AndAlso GsbDispFrmWait(GblnRealMsgDispFlag) = True Then	' 確認中を指定している場合は非表示
				GblnRealMsgDispFlag = False
			End If
		End Try
	End Sub

	''' <summary>
	''' メイン処理
	''' </summary>
	''' <remarks></remarks>
	<STAThread()> _
	Public Sub main(ByVal args As String())

        ' Handle from GetHInstance; here it is only written to the console.
        Dim HDB_Handle As IntPtr
        Dim frmTest As JvLinkConnect.frmJvLinkDll

        HDB_Handle = GetHInstance()

        Try
			Dim indexCount As Integer

            ' Every debug and display flag is reset before the arguments are read, so only a
            ' DBG_ErrDisp argument can turn error message boxes on.
            Console.WriteLine(HDB_Handle)

			MblnErrMsgDispFlag = False
			Cmn.ErrMsgDispFlag = False
			Cmn.MemoryDispFlag = False

            Cmn.DebugModeFlag = False

            GblnDataTransFlg = False

            For indexCount = 0 To args.Length - 1

                If args(indexCount) = "DBG_ErrDisp" Then
                    MblnErrMsgDispFlag = True
                    Cmn.ErrMsgDispFlag = True
                End If

            Next

            ' 二重起動チェック
            Dim Path As String = System.Reflection.Assembly.GetExecutingAssembly.Location

            Dim FileName As String = System.IO.Path.GetFileName(Path)

            ' Stops with an error message unless the running assembly's file name equals EXE_NAME,
            ' ignoring case; a renamed executable never starts.
            If String.Compare(EXE_NAME, FileName, True) <> 0 Then

                Dim StartMessage As String = "エラーが発生しました。プログラム起動できません。"

                Call MsgBox(StartMessage, MsgBoxStyle.Critical, APP_NAME)

                Exit Sub

            End If

            ' マルチロード制御
            If Not MblnErrMsgDispFlag Then
                ' DebugModeFlag is set False just above, so this check runs whenever DBG_ErrDisp
                ' is absent.
                If Not Cmn.DebugModeFlag Then

                    Dim prcCur As Process = Process.GetCurrentProcess()
                    Dim prcAll() As Process = Process.GetProcessesByName(prcCur.ProcessName)

                    ' Process names are matched, so three or more instances including this one
                    ' make it exit silently without any message.
                    If prcAll.Count > 2 Then

                        Exit Sub

                    End If

                    If 1 < prcAll.Length Then

                        Dim i As Integer

                        For i = 0 To prcAll.Length - 1
                            If prcAll(i).Id = prcCur.Id Then
                                Continue For
                            End If
                            ' Both start times are formatted with fixed-width fields, so comparing
                            ' the strings orders them the same as comparing the times: the newer
                            ' instance reports the running one and exits, and the older one
                            ' carries on.
                            If Format(prcAll(i).StartTime, "yyyyMMddHHmmssfff") <= Format(prcCur.StartTime, "yyyyMMddHHmmssfff") Then
                                Dim StartMessage As String = "馬見Nextは既に起動しています。"
                                MsgBox(StartMessage, MsgBoxStyle.Information, APP_NAME)
                                ' MfnGetPreviousProcess searches again by matching the main module
                                ' file name; if nothing matches, only the message is shown before
                                ' exiting.
                                Dim prcPre As Process = MfnGetPreviousProcess()
                                If prcPre IsNot Nothing Then
                                    MsbWakeupWindow(prcPre.MainWindowHandle)
                                End If

                                Exit Sub

                            End If
                        Next i

                    End If

                End If
            End If

            ' Visual styles must be enabled before any form is created, so this comes ahead of the
            ' splash and main forms.
            Call Application.EnableVisualStyles()
			Call Application.SetCompatibleTextRenderingDefault(False)

			' The log object is created and old log files removed before any database work, so
			' errors after this point can be logged.
			Cmn.clsLog = New AMSLog.AMSLog
			Call Cmn.clsLog.sbDelLogFile()

			clsJvnDb = New AMSDatabase.AMSDatabase
			clsUmaDb = New AMSDatabase.AMSDatabase

			' Creating the component form loads its COM parts; if they are not registered, the
			' COMException is raised here and handled by the first Catch below, which shows the
			' install message instead of the general error path.
			frmTest = New JvLinkConnect.frmJvLinkDll() ' 動作に必要な部品をここで読込
			frmTest.Close()                                  ' dllのコンポーネントをLoadするためここでロードすることが必要
			frmTest.Dispose()

			' * 初期処理
			If Not MfnCheckInitDB() Then
				Exit Sub
			End If

			' * 実行処理
			Call GsbGetJpnGradeData()

			GfrmUmaMain = New frmUmaMain
			' Blocks until the main form closes; the form is disposed only after the message loop
			' ends.
			Application.Run(GfrmUmaMain)

			'メッセージループに入る
			GfrmUmaMain.Dispose()

		Catch ex As COMException
			' Any COMException that reaches main, here or rethrown by MfnCheckInitDB, is treated
			' as the component library not being installed.
			Dim StartMessage As String
			StartMessage = "JV-Linkがインストールされていないためプログラムを終了します。" + vbNewLine + _
									   "※JV-Linkは、データラボ会員サービスを利用する上での基本ソフトです。" + vbNewLine + _
									   "　 データラボ会員サービスで競馬ソフトを利用される際には、" + vbNewLine + _
									   "　 必ずパソコンへインストールしていただく必要があります。"
			Call MsgBox(StartMessage, MsgBoxStyle.Information, "情報")

		Catch ex As Exception
			Call GsbError(ex.ToString())
			Cmn.clsLog = Nothing
			clsJvnDb = Nothing
			clsUmaDb = Nothing
		Finally
			' The shared database and log objects are cleared on every exit path, including the
			' early Exit Sub returns inside the Try.
			Cmn.clsLog = Nothing
			clsJvnDb = Nothing
			clsUmaDb = Nothing
			frmTest = Nothing
			GfrmUmaMain = Nothing
		End Try
	End Sub

    ''' <summary>
    ''' 各DBの存在チェック
    ''' </summary>
    ''' <returns>True:成功 False:失敗（読み込み不要）</returns>
    ''' <remarks></remarks>
    Private Function MfnCheckInitDB() As Boolean
		' Runs the startup steps in a fixed order: local data file, settings, version-up check,
		' race database, then the code lookup table; each failure ends the process with End, so
		' False is returned only through exceptions.
		Dim blnResult As Boolean = True

		Try
			'起動中メッセージを表示
			GfrmOpening = New frmUmaOpening()
			GfrmOpening.Text = "起動処理中"

			' Refresh paints the splash form at once, since nothing pumps messages until the wait
			' loop below.
			GfrmOpening.Show()
			GfrmOpening.Refresh()

			If Not MfnInitDB_UmaViewNext() Then
				End
			End If

			' The splash is hidden while MfnInitUmaViewNext may show the modal initial settings
			' dialog, and shown again afterwards.
			GfrmOpening.Hide()

			If Not MfnInitUmaViewNext() Then
				End
			End If

			GfrmOpening.Show()
			GfrmOpening.Refresh()

			GfrmOpening.GfnSetlblItem("バージョンアップの確認")
			If Not GfnInitVerUp() Then
				End
			End If
			GfrmOpening.GfnSetlblItem("バージョンアップの確認終了")

			' Needs JRAVANDBFolder, which only has a value after MfnInitUmaViewNext loaded or
			' entered the settings.
			If Not MfnInitDB_JRAVAN() Then
				End
			End If

			' 2016.05.26 起動時にコードインテリセンス用のDataTableは構築する 
			' ※インスタンス側でテーブル生成を行うとコード入力時に都度DBアクセスが発生するため
			Call JVData_CodeInf.GsbCreateDataTable_CodeInf()

			' 起動処理完了
			GfrmOpening.GfnSetlblItem("")
			GfrmOpening.GfnSetlblStatus("")
			GfrmOpening.Text = APP_NAME
			GfrmOpening.lblItem.TextAlign = ContentAlignment.MiddleCenter
			GfrmOpening.GfnSetlblItem("馬見Nextを起動します。")
			GfrmOpening.lblState.TextAlign = ContentAlignment.MiddleCenter
			GfrmOpening.GfnSetlblStatus("（ｸﾘｯｸすると画面をｽｷｯﾌﾟします）")

			' 5秒か、クリックするまで起動中の表示
			Do While Not GfrmOpening.GTimeOutFlag
				' Keeps the splash responsive with DoEvents until the form sets GTimeOutFlag,
				' either by its timer or by a click.
				System.Windows.Forms.Application.DoEvents()
			Loop

		Catch ex As COMException
			' COM errors are rethrown unchanged, so main can show the install message instead of
			' logging a general error.
			Throw ex

		Catch ex As Exception
			blnResult = False
			Throw ex
		Finally
			' Runs on success and on error, so the splash form is never left open when the main
			' form appears or when startup fails.
			GfrmOpening.Close()
			GfrmOpening.Dispose()
			GfrmOpening = Nothing
		End Try

		Return blnResult

	End Function

	''' <summary>
	''' 馬見(UmaViewNext)データベースの存在チェック+初回起動時情報初期化処理
	''' </summary>
	''' <returns>True:成功 False:失敗（読み込み不要）</returns>
	''' <remarks></remarks>
	Private Function MfnInitDB_UmaViewNext() As Boolean
        ' DB_Ver is passed to GfnInitDBInfo, which reports the existing data file format through
        ' it.
        Dim DB_Ver As Integer
        Dim blnResult As Boolean = True

		GfrmOpening.GfnSetlblItem("馬見Nextデータファイルの確認")

		Try
			Dim strMsg As String
			GfrmOpening.GfnSetlblStatus("ファイル情報取得中")

			blnResult = GfnInitDBInfo(clsUmaDb, "UmaViewNext", Application.StartupPath + "\UmaNextDb", APP_DBNAME, DB_Ver)
			' Format 9 is converted in place after telling the user; GblnDBConverFlg records that
			' the message has been shown.
			If blnResult AndAlso DB_Ver = 9 Then '1.4.0.0 add
				strMsg = "馬見Nextデータファイル形式を最新版に変換します。"
				MsgBox(strMsg, MsgBoxStyle.Information, "情報")
				GblnDBConverFlg = True
				GfrmOpening.GfnSetlblStatus("ファイル形式を最新版に変換中")
				blnResult = clsUmaDb.GfnDataConvert()
			ElseIf DB_Ver = 4 OrElse DB_Ver = 5 Then
				' 2015/1/15 バージョンアップ対応
				'グループ一括開閉対応により、データベースの構成変更
				'少しでもメモリが減るよう、馬見Next開発2期から新規作成にする。
				' 成績、発売レース、前走成績テーブルをディープコピーする。
				GfrmOpening.GfnSetlblStatus("新規作成中")
				' Formats 4 and 5 are rebuilt by creating a new data file; this branch does not
				' depend on the result of GfnInitDBInfo.
				blnResult = clsUmaDb.GfnDBCreate(APP_DBNAME)
			End If

			' A failure at any stage shows the error and deletes the UmaNextDb folder through
			' GsbErrUmaNextDb, so the next start begins with a new file.
			If blnResult = True Then
				blnResult = MfnCreateUmaDbTable()
				If blnResult = True Then
					GfrmOpening.GfnSetlblStatus("確認終了")
				Else
					GfrmOpening.GfnSetlblStatus("確認エラー")
					GsbErrUmaNextDb()
				End If

			Else
				GsbErrUmaNextDb()
			End If

		Catch ex As Exception
			blnResult = False

			GsbErrUmaNextDb()

			Throw ex
		End Try


		Return blnResult
	End Function

	''' <summary>
	''' 馬見(UmaViewNext)データベースのテーブルを確認する
	''' </summary>
	''' <returns>True:成功 False:失敗（読み込み不要、エラー）</returns>
	''' <remarks></remarks>
	Private Function MfnCreateUmaDbTable() As Boolean
		' Only one table is checked: clsUMA_CONFIG's fields are loaded first so GfnTableCreate
		' receives the complete field list.
		Dim blnResult As Boolean = False

		Try
			GfrmOpening.GfnSetlblStatus("ファイル確認取得中")

			' The loop runs once, with Lp = 0; Case Else and the early exit only matter if the
			' upper bound is raised.
			For Lp As Integer = 0 To 0  ' 1.5.0.0 発売レース削除
				Select Case Lp
					Case 0		'環境設定テーブル	1.4.0.0 ADD
						clsUMA_CONFIG.GfnGetFields()
                        blnResult = clsUmaDb.GfnTableCreate(clsUMA_CONFIG.TBL_NAME, clsUMA_CONFIG.AllFld)
                    Case Else
                        blnResult = False
                End Select

                If Not blnResult Then
                    Exit For
                End If
            Next
        Catch ex As Exception
			blnResult = False
			Throw ex
        End Try

        Return blnResult
    End Function

    ''' <summary>
    ''' UmaViewNextDatabase ディレクトリ削除
    ''' </summary>
    ''' <param name="VstrDeleteFolder">[I/ ]ディレクトリ名</param>
    ''' <returns>処理結果(True:成功 False:失敗)</returns>
    ''' <remarks>指定されたディレクトリ配下は全て削除する</remarks>
    Public Function GfnDeleteDB_UmaViewNext(ByVal VstrDeleteFolder As String) As Boolean

        Try
            ' Returns True when the folder is already missing, so deleting twice is harmless;
            ' Directory.Delete with True removes the whole subtree.
            GfnDeleteDB_UmaViewNext = True

            If System.IO.Directory.Exists(VstrDeleteFolder) Then
                System.IO.Directory.Delete(VstrDeleteFolder, True)
            End If

        Catch ex As Exception
            GfnDeleteDB_UmaViewNext = False
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' 基本設定登録周りの初期処理を行う
    ''' </summary>
    ''' <returns>true:起動完了 false:起動中止</returns>
    ''' <remarks></remarks>
    Private Function MfnInitUmaViewNext() As Boolean
        ' blnFormStatus starts True so the check after the dialog passes when no dialog was
        ' needed.
        Dim blnResult As Boolean = True
        Dim blnFormStatus As Boolean = True
        Dim CFG0010 As frmCFG0010
        Dim strMsg As String

        Try
            blnResult = GfnGetConfigData()
            If blnResult Then
                ' An empty race database folder means setup was never finished, so the initial
                ' settings dialog is forced.
                If JRAVANDBFolder.Trim.ToString = "" Then

                    CFG0010 = New frmCFG0010
                    CFG0010.LoadKbn = 1
                    CFG0010.Text = "初期設定"

                    '初期設定画面を強制表示
                    Call CFG0010.ShowDialog()
                    CFG0010.Dispose()
                    ' Status is read after Dispose; it is a value kept by the form, which tells
                    ' whether the user saved the settings.
                    blnFormStatus = CFG0010.Status
                    CFG0010 = Nothing

                    ' A cancelled dialog returns False at once through Exit Try, without the
                    ' empty-folder message below.
                    If blnFormStatus Then

                        ' 正常に技術設定が行われた場合
                        If JRAVANDBFolder.Trim.ToString <> "" Then
                            strMsg = "馬見Nextを起動します。"
                            MsgBox(strMsg, MsgBoxStyle.Information, "情報")

                        End If
                    Else
                        blnResult = False
                    End If
                End If

                If Not blnFormStatus Then
                    Exit Try
                End If

                ' Even after a saved dialog the folder can still be empty; startup then stops with
                ' an explanation.
                If JRAVANDBFolder.Trim.ToString = "" Then
                    strMsg = "初期設定の保存が行われません。" + vbNewLine + _
                             "プログラムを終了します。"
                    MsgBox(strMsg, MsgBoxStyle.Information, "情報")
                    blnResult = False
                End If

            Else

                strMsg = "エラーが発生しました。プログラム起動できません。" + vbNewLine + _
                         "次回起動時に初期設定を行ってください。"
                MsgBox(strMsg, MsgBoxStyle.Critical, "エラー")
                ' When the settings cannot be read, the local data folder is deleted so that the
                ' next start goes through initial setup again.
                GfnDeleteDB_UmaViewNext(Application.StartupPath + "\UmaNextDb")
                blnResult = False

                ' *************************************************************************************
                '   2017.02.04 構成変更に伴う削除は回収しないこととする
                '   次回起動時に古いテーブルも再度削除のバージョンアップが実装済であるため
                '   ここでの削除は不要
                ' *************************************************************************************
            End If
        Catch ex As Exception
            blnResult = False
            strMsg = "エラーが発生しました。プログラム起動できません。"
            MsgBox(strMsg, MsgBoxStyle.Critical, "エラー")
            Throw ex
        Finally
            CFG0010 = Nothing
        End Try

        Return blnResult
    End Function

    ''' <summary>
    ''' JRA-VANデータベースの存在チェック+初回起動時情報初期化処理
    ''' </summary>
    ''' <returns>True:成功 False:失敗（読み込み不要）</returns>
    ''' <remarks></remarks>
    Private Function MfnInitDB_JRAVAN() As Boolean
        ' Checks the race database with a temporary frmJvLinkDll and converts it only when needed;
        ' the return value is the check or conversion result.
        Dim dbStatus As Integer
        Dim strMsg As String
        Dim blnResult As Boolean
        Dim blnConvertFlg As Boolean = False
        Dim jv As JvLinkConnect.frmJvLinkDll

        GfrmOpening.GfnSetlblItem("JRA-VANデータファイルの確認")

        Try
            GfrmOpening.GfnSetlblStatus("ファイル確認中")

            jv = New JvLinkConnect.frmJvLinkDll

            ' JV-Entを使用する際に最新版に変換する必要がある場合は呼ぶ
            jv.DbPath = JRAVANDBFolder
            jv.JvLinkSID = JVLINK_SID

			' Conversion is turned off for the first check so GfnDatabaseCheck only reports the
			' state through DbAmsErrCode.
			jv.DbConvertExecuteFlg = False
			jv.DbConvertMsgType = JvLinkConnect.clsDbCreate.eDbConvertMsgType.None
			' DBの存在チェック
			blnConvertFlg = jv.GfnDatabaseCheck()

			dbStatus = CInt(jv.DbAmsErrCode)
			If blnConvertFlg = False Then ' 2015.07.23 高速化対応
				' Code 9 is the only case that triggers a conversion; any other failure returns
				' False, and the caller then ends the process.
				If dbStatus = 9 Then
					' Skips the message when MfnInitDB_UmaViewNext already announced a conversion
					' during this start.
					If Not GblnDBConverFlg Then
						strMsg = "馬見Nextデータファイル形式を最新版に変換します。"
						MsgBox(strMsg, MsgBoxStyle.Information, "情報")
						GblnDBConverFlg = True
					End If

					GfrmOpening.GfnSetlblStatus("ファイル形式を最新版に変換中")
					GfrmOpening.Refresh()

					jv.DbConvertExecuteFlg = True
					blnConvertFlg = jv.GfnDatabaseConvert("")
				End If
			End If

			' Indexes are added only to a database that passed the check or the conversion.
			If blnConvertFlg Then
				blnResult = GfnInitDBInfo(clsJvnDb, APP_NAME, JRAVANDBFolder, APP_NAME, dbStatus)

				' ファイル存在チェック、作成処理
				GfrmOpening.GfnSetlblStatus("ファイル形式設定中")

				' A failure to add an index changes only the status label; the function still
				' returns True.
				If GfnAddIndex_JRAVAN() = False Then
					GfrmOpening.GfnSetlblStatus("確認エラー")
				Else
					GfrmOpening.GfnSetlblStatus("確認終了")
				End If
			End If

		Catch ex As COMException
			Throw ex
		Catch ex As Exception
			blnConvertFlg = False

			strMsg = "エラーが発生したため起動できません。"
			MsgBox(strMsg, MsgBoxStyle.Critical, "エラー")
			Throw ex
		Finally
			jv = Nothing
		End Try

		Return blnConvertFlg
	End Function

	''' <summary>
	''' Adds 13 fixed indexes, one per loop pass, to the race database; several tables get two,
	''' numbered 1 and 2.
	''' </summary>
	Public Function GfnAddIndex_JRAVAN() As Boolean
		Dim blnResult As Boolean = True
		Dim iRet As Integer
		Dim fld(0) As AmsDb.AmsDb.FieldInfo

		Try
			For Lp As Integer = 0 To 12
				' fld is cleared each pass so that SetFieldInfo fills it anew for the current
				' index definition.
				fld = Nothing

				Dim strTableName As String
				Dim intIndex As UShort

				Select Case Lp
					Case 0
						strTableName = "JV_SE_RACE_UMA"
						intIndex = 1
						JVData_IndexInf.JV_SE_RACE_UMA_INDEX_1.SetFieldInfo(fld)
					Case 1
						strTableName = "JV_UM_UMA"
						intIndex = 1
						JVData_IndexInf.JV_UM_UMA_INDEX_1.SetFieldInfo(fld)
					Case 2
						strTableName = "JV_KS_KISYU"
						intIndex = 1
						JVData_IndexInf.JV_KS_KISYU_INDEX_1.SetFieldInfo(fld)
					Case 3
						strTableName = "JV_CH_CHOKYOSI"
						intIndex = 1
						JVData_IndexInf.JV_CH_CHOKYOSI_INDEX_1.SetFieldInfo(fld)
					Case 4
						strTableName = "JV_BR_BREEDER"
						intIndex = 1
						JVData_IndexInf.JV_BR_BREEDER_INDEX_1.SetFieldInfo(fld)
					Case 5
						strTableName = "JV_BR_BREEDER"
						intIndex = 2
						JVData_IndexInf.JV_BR_BREEDER_INDEX_2.SetFieldInfo(fld)
					Case 6
						strTableName = "JV_BN_BANUSI"
						intIndex = 1
						JVData_IndexInf.JV_BN_BANUSI_INDEX_1.SetFieldInfo(fld)
					Case 7
						strTableName = "JV_BN_BANUSI"
						intIndex = 2
						JVData_IndexInf.JV_BN_BANUSI_INDEX_2.SetFieldInfo(fld)
					Case 8
						strTableName = "JV_HN_HANSYOKU"
						intIndex = 1
						JVData_IndexInf.JV_HN_HANSYOKU_INDEX_1.SetFieldInfo(fld)
					Case 9
						strTableName = "JV_BT_KEITO"
						intIndex = 1
						JVData_IndexInf.JV_BT_KEITO_INDEX_1.SetFieldInfo(fld)
					Case 10
						strTableName = "JV_HC_HANRO"
						intIndex = 1
						JVData_IndexInf.JV_HC_HANRO_INDEX_1.SetFieldInfo(fld)
					Case 11
						strTableName = "JV_RC_RECORD"
						intIndex = 1
						JVData_IndexInf.JV_RC_RECORD_INDEX_1.SetFieldInfo(fld)
					Case 12
						strTableName = "JV_RC_RECORD"
						intIndex = 2
						JVData_IndexInf.JV_RC_RECORD_INDEX_2.SetFieldInfo(fld)
					Case Else
						strTableName = ""
						intIndex = 0
				End Select

				' A nonzero return from GfnTableAddIndex stops the loop through the label, leaving
				' the remaining indexes unadded and the result False.
				iRet = clsJvnDb.GfnTableAddIndex(strTableName, intIndex, fld)
				If iRet <> 0 Then
					blnResult = False
					GoTo GfnAddIndex_JRAVAN_Err
				End If
			Next

GfnAddIndex_JRAVAN_Err:

		Catch ex As Exception
			blnResult = False
			Throw ex
		End Try

		Return blnResult
	End Function

	''' <summary>
	''' エラーメッセージを表示させる
	''' </summary>
	''' <param name="VstrErrorString">[I/ ]エラー文字列</param>
	''' <remarks></remarks>
	Public Sub GsbError(ByVal VstrErrorString As String)
		' Every error is written to the log; the message box is only for DBG_ErrDisp runs.
		Call Cmn.GsbOutputLogError(VstrErrorString)
		If MblnErrMsgDispFlag Then
			MsgBox(VstrErrorString, MsgBoxStyle.Critical, "エラー")
		End If
	End Sub

	Public Sub GsbOutputLogMemory(ByVal VstrBuff As String)

		If Cmn.MemoryDispFlag Then	' メモリ使用量表示をした場合のみ出力する
			' Writes only when MemoryDispFlag is set; the format groups the byte count, so 1234567
			' is logged as 1,234,567.
			Dim prmString As String = "【使用メモリ】[" + VstrBuff + "]" + Format(GC.GetTotalMemory(False), "###,##0")
			Cmn.GsbOutputLogDebug(prmString)
		End If

	End Sub

	'------------------------------------------------------------------------------
	''' <summary>
	''' 起動中のプログラムが存在する場合、情報を取得する
	''' </summary>
	''' <returns>プロセス(系)情報</returns>
	''' <remarks></remarks>
	Private Function MfnGetPreviousProcess() As Process
		' Returns the first other process with the same process name whose main module file name
		' matches this one's, ignoring case, or Nothing.
		Dim prcCur As Process = Process.GetCurrentProcess()
		Dim prcAll() As Process = Process.GetProcessesByName(prcCur.ProcessName)

		Try
			For Each p As Process In prcAll
				If p.Id = prcCur.Id Then Continue For

				' Reading MainModule of another process can throw, and the exception is rethrown
				' to main.
				If String.Compare(System.IO.Path.GetFileName(p.MainModule.FileName), System.IO.Path.GetFileName(prcCur.MainModule.FileName), True) = 0 Then
					Return p
				End If
			Next
		Catch ex As Exception
			Throw ex
		End Try

		Return Nothing
	End Function

	''' <summary>
	''' 指定されたハンドルのウィンドウを最前面に表示する
	''' </summary>
	''' <param name="hWnd">ウィンドウハンドル</param>
	''' <remarks></remarks>
    Private Sub MsbWakeupWindow(ByVal hWnd As IntPtr)
        'システムの情報を取得
        Dim strBuf As String = Space(200)
        Dim objRECT As RECT

        Try
            ' ウィンドウが最小化されていれば最小化前の大きさに戻す
            If IsIconic(hWnd) Then
                ' A minimized window is restored first, since SetForegroundWindow alone does not
                ' restore it.
                ShowWindowAsync(hWnd, SW_RESTORE)
            End If

            ' ウィンドウを最前面に表示する
            SetForegroundWindow(hWnd)
            ' DoEvents lets the restore run before the size is read, because ShowWindowAsync
            ' returns before the window changes.
            System.Windows.Forms.Application.DoEvents()

            ' objRECT receives screen coordinates, so width is Right minus Left and height is
            ' Bottom minus Top.
            GetWindowRect(hWnd, objRECT)                  '立ち上がっているフォームのサイズ

            Dim intMoveLeft As Integer
            Dim intMoveTop As Integer

            ' Centre on the primary work area: a 1920-wide area and a 1000-wide window give left =
            ' (1920 - 1000) / 2 = 460.
            intMoveLeft = CInt((System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Width - (objRECT.Right - _
                                                                                               objRECT.Left)) / 2)
            intMoveTop = CInt((System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Height - (objRECT.Bottom - _
                                                                                                objRECT.Top)) / 2)

            '馬見フォーム最大化してたら加算しない
            If objRECT.Right - objRECT.Left = frmUmaMain.Width AndAlso _
                objRECT.Bottom - objRECT.Top = frmUmaMain.Height Then
                ' Moves the window only when its size equals frmUmaMain's Width and Height; the
                ' size is kept and only the position changes, with repaint on.
                MoveWindow(hWnd, intMoveLeft, intMoveTop, (objRECT.Right - objRECT.Left), _
                           (objRECT.Bottom - objRECT.Top), 1)
            End If

        Catch ex As Exception
            Throw ex
        Finally
            objRECT = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' 馬見Nextデータベースのエラーメッセージを表示してプログラムを終了する
    ''' </summary>
    ''' <remarks></remarks>
	Public Sub GsbErrUmaNextDb()
		' Shows the error and deletes the UmaNextDb folder but does not end the process; callers
		' end or close afterwards.
		Try
			Dim bunsho As String
			' エラーメッセージを表示してプログラムを終了する
			bunsho = "エラーが発生しました。プログラムを終了します。" + vbNewLine + _
				 "次回起動時に初期設定を行ってください。"
			MsgBox(bunsho, MsgBoxStyle.Critical, "エラー")

			' Deleting the folder makes the next start create the data file and go through initial
			' setup again.
			GfnDeleteDB_UmaViewNext(Application.StartupPath + "\UmaNextDb")

		Catch ex As Exception
			GsbError(ex.ToString)

		End Try
	End Sub

	''' <summary>
	''' 馬見Nextデータベースのエラーメッセージを表示してプログラムを終了する
	''' </summary>
	''' <remarks>メニュー画面から呼ばれるため、処理は正常終了とする</remarks>
	Public Sub GsbErrUmaNextDb_Form(ByVal VobjUmaMain As System.Windows.Forms.Form)

		' Closes the main form through its end menu item, so the normal closing code runs with
		' GblUmaDBErrFlg set.
		Try
			GsbErrUmaNextDb()

			' The form must be an frmUmaMain; any other form makes DirectCast throw, and the
			' exception is only logged.
			DirectCast(VobjUmaMain, frmUmaMain).GblUmaDBErrFlg = True
			DirectCast(VobjUmaMain, frmUmaMain).TlStrpLblEndMenu.PerformClick()

		Catch ex As Exception
			GsbError(ex.ToString)
		End Try
	End Sub


	''' <summary>
	''' 速報データの起動有無設定を行う（設定ファイル書き込み）
	''' </summary>
	''' <remarks>1.4.0.0 2013.01.31</remarks>
	Public Sub GsbSetWatchEvent(ByVal VblnSetWatchEvent As Boolean)
		' The in-memory WatchEvent changes only when the setting has been written, so memory and
		' stored setting stay alike.
		Try
			If clsUMA_CONFIG.GfnSetBoolean(clsUmaDb, "環境設定", "速報自動受信", "起動有無", VblnSetWatchEvent) Then
				WatchEvent = VblnSetWatchEvent
			End If

		Catch ex As Exception
			GsbError(ex.ToString)
		End Try
	End Sub

	''' <summary>
	''' JRA-VANEventFile確認のインスタンスを生成する
	''' </summary>
	''' <remarks></remarks>
	Public Sub GsbInitWatchEvent()
		' Creates the watcher at most once, and only when real-time receiving is enabled.
		Try
			' JRA-VANEventFile確認のインスタンスを生成する
			If WatchEvent AndAlso GclsWatchEvent Is Nothing Then
				GclsWatchEvent = New JvLinkConnect.frmJvWatchEvent
				GclsWatchEvent.DbPath = JRAVANDBFolder
                GclsWatchEvent.JvLinkSID = JVLINK_SID
				' The watcher gets the same database path and ID as the startup check and checks
				' the database before it is shown.
				GclsWatchEvent.GfnDatabaseCheck()

				GclsWatchEvent.WindowState = FormWindowState.Minimized
				GclsWatchEvent.WaitFormShow = False

				' Showing and then hiding the minimized form runs its load and creates its window,
				' while it stays out of view.
				Call GclsWatchEvent.Show()
				Call GclsWatchEvent.Hide()

			End If
		Catch ex As Exception
			GsbError(ex.ToString)
		End Try
	End Sub

	''' <summary>
	''' 速報窓口呼び出し
	''' </summary>
	''' <remarks></remarks>
	Public Sub GsbExecWatchEvent()

		' Enabled: make sure the watcher exists and start receiving. Disabled: close and release
		' it. ExclusionDisable is False only while receiving.
		Try
			If WatchEvent Then
				If GclsWatchEvent Is Nothing Then
					GsbInitWatchEvent()
					' After GsbInitWatchEvent the instance exists unless its creation failed,
					' which was logged there.
					GclsWatchEvent.GfnReceiveStart()
				Else
					GclsWatchEvent.GfnReceiveStart()
				End If

				clsJvnDb.ExclusionDisable = False
			Else
				' Closing and setting to Nothing detaches the WithEvents handlers, so no more
				' events reach this module.
				If GclsWatchEvent IsNot Nothing Then
					GclsWatchEvent.Close()
					GclsWatchEvent.Dispose()
					GclsWatchEvent = Nothing
				End If

				clsJvnDb.ExclusionDisable = True
			End If
		Catch ex As Exception
			GsbError(ex.ToString)
		End Try
	End Sub

	''' <summary>
	''' 速報窓口再呼び出し
	''' </summary>
	''' <remarks></remarks>
	Public Sub GsbUnExecWatchEvent()

		' Stops receiving but keeps the instance, so a later GsbExecWatchEvent only calls
		' GfnReceiveStart again.
		Try
			If GclsWatchEvent Is Nothing Then Exit Sub

			GclsWatchEvent.GfnReceiveEnd()
			clsJvnDb.ExclusionDisable = True

		Catch ex As Exception
			GsbError(ex.ToString)
		End Try

	End Sub

	''' <summary>
	''' 速報の呼び先を判断し、振り分ける
	''' </summary>
	''' <param name="VblnSwitch">速報開始（true）速報終了（false）</param>
	''' <remarks></remarks>
	Public Sub GsbSwitchWatchEvent(ByVal VblnSwitch As Boolean)
		' Both routes log errors themselves, so this wrapper rarely catches anything.
		Try
			If VblnSwitch Then
				GsbExecWatchEvent()
			Else
				GsbUnExecWatchEvent()
			End If

		Catch ex As Exception
			GsbError(ex.ToString)
		End Try
	End Sub


	''' <summary>
	''' 速報の起動確認処理を行う
	''' </summary>
	''' <returns>成功：True 失敗：false</returns>
	''' <remarks></remarks>
	Public Function GfnIsCheckWatchEvent() As Boolean
		' False when no watcher exists or its EventStatus is False; errors are logged and also
		' give False.
		Dim blnResult As Boolean = False

		Try

			'速報起動チェック処理（着信判断と集中現象防止）
			If Not GclsWatchEvent Is Nothing Then
				If GclsWatchEvent.EventStatus Then
					blnResult = True
				End If
			End If
		Catch ex As Exception
			GsbError(ex.ToString)
		End Try

		Return blnResult
	End Function

	''' <summary>
	''' 関数が初期化のタイミングで呼ばれた時に
	''' 期間初期値を設定する
	''' </summary>
	''' <param name="VdteDate">[I/ ]初期日付</param>
	''' <param name="RdteKikanFrom">[ /O]開始日付</param>
	''' <param name="RdteKikanTo">[ /O]終了日付</param>
	''' <returns>True:成功 False:失敗</returns>
	''' <remarks></remarks>
	Public Function GfnGetKikansbInitForm(ByVal VdteDate As System.DateTime, _
																   ByRef RdteKikanFrom As System.DateTime, _
																   ByRef RdteKikanTo As System.DateTime) As Boolean
		' Picks the seven days from Thursday to the next Wednesday that contain VdteDate: a
		' Saturday gives two days before to four days after, and a Thursday gives the same day to
		' six days after.
		Dim intKaisiHiduke As Integer = 0 		    '開始日付
		Dim intSyuryoHiduke As Integer = 0		    '終了日付

		Try
			GfnGetKikansbInitForm = False

			Select Case VdteDate.DayOfWeek
				Case DayOfWeek.Sunday			    '（日）
					intKaisiHiduke = -3
					intSyuryoHiduke = 3
				Case DayOfWeek.Monday			    '（月）
					intKaisiHiduke = -4
					intSyuryoHiduke = 2
				Case DayOfWeek.Tuesday			    '（火）
					intKaisiHiduke = -5
					intSyuryoHiduke = 1
				Case DayOfWeek.Wednesday		    '（水）
					intKaisiHiduke = -6
					intSyuryoHiduke = 0
				Case DayOfWeek.Thursday 		    '（木）
					intKaisiHiduke = 0
					intSyuryoHiduke = 6
				Case DayOfWeek.Friday		    	'（金）
					intKaisiHiduke = -1
					intSyuryoHiduke = 5
				Case DayOfWeek.Saturday 		    '（土）
					intKaisiHiduke = -2
					intSyuryoHiduke = 4
			End Select

			' Both bounds keep the time of day of VdteDate, since AddDays moves whole days only.
			RdteKikanFrom = VdteDate.AddDays(intKaisiHiduke)
			RdteKikanTo = VdteDate.AddDays(intSyuryoHiduke)
			GfnGetKikansbInitForm = True
		Catch ex As Exception
			GsbError(ex.ToString())
			Throw ex
		End Try

	End Function

	''' <summary>
	''' Object parameter so Control.Invoke can pass the flag in its argument array; relaxed delegate
	''' conversion lets it wrap GsbDispFrmWait, which takes Boolean.
	''' </summary>
	Public Delegate Function GsbFrmWaitRealTimeDelegate(ByVal RblnFrmWait As Object) As Boolean

	''' <summary>処理中(確認中)フォーム表示処理</summary>
	''' <param name="RblnFrmWait">[I/O] フォーム表示フラグ</param>
	''' <remarks></remarks>
	Public Function GsbDispFrmWait(ByVal RblnFrmWait As Boolean) As Boolean

		' False shows the wait form and True closes it; any exception gives a False result, so
		' callers keep their flag unchanged.
		Try
            GsbDispFrmWait = True
			' Watcher events may come from another thread; the call is sent to the UI thread of
			' GfrmUmaMain and reports True at once without waiting for that call's result.
			If GfrmUmaMain.InvokeRequired Then
				GfrmUmaMain.Invoke(New GsbFrmWaitRealTimeDelegate(AddressOf GsbDispFrmWait), RblnFrmWait)
				Exit Try
			End If

			If RblnFrmWait = False Then
				GobjFrmWait = New frmWait
				' Keeps the designed width but fixes the height at 90, a single message strip with
				' no cancel button or background worker.
				GobjFrmWait.Size = New System.Drawing.Size(GobjFrmWait.Size.Width, 90)
                GobjFrmWait.Cancel = False
                GobjFrmWait.CancelBtn = False
                GobjFrmWait.BackWorker = Nothing

				GobjFrmWait.Text = "速報受信中"
				GobjFrmWait.TopMost = True
				GobjFrmWait.Show()
                GobjFrmWait.Refresh()
			Else
				' Closing when no form exists does nothing and still returns True, so the caller's
				' flag is cleared.
				If GobjFrmWait IsNot Nothing Then
					GobjFrmWait.Close()
					GobjFrmWait.Dispose()
					GobjFrmWait = Nothing
				End If
			End If

        Catch ex As Exception
            GsbDispFrmWait = False
		End Try
    End Function

End Module
