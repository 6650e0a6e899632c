' Brings stored data up to the running program's version at startup. GfnInitVerUp reads the last
' recorded file version through MfnGetConfigDataVerInf and compares it with the executing
' assembly's file version. A first launch, marked by a -1 part, goes through GfnSetVerUp100 and
' GfnVerUpAddIndex_JRAVAN110. A stored version below 1.5.0 goes through GfnSetVerUp150. Each
' upgrade step records its own target version with MfnSetConfigDataVerInf and updates the caller's
' ByRef parts, so later comparisons see the new value. The shared flag mdlMain.GblnDBConverFlg
' limits the conversion notice to one display per run, and the opening form shows progress while
' the steps run.
Option Strict On
Option Explicit On
Imports JvLinkConnect
Imports AmsDb

Module mdlVerUp

    ''' <summary>
    ''' SetVerToInt turns this into -1 for each part, the same -1 given to each GfnGetInteger read
    ''' of the stored version, so any part equal to it marks a first launch.
    ''' </summary>
    Private Const VER_UP_000000 As String = "-1.-1.-1"
    ''' <summary>
    ''' Stored versions strictly below this trigger GfnSetVerUp150.
    ''' </summary>
    Private Const VER_UP_010500 As String = "1.5.0"
    ''' <summary>
    ''' Passed to GfnDatabaseConvert in the second conversion step of GfnSetVerUp150;
    ''' VER_UP_JRA_VAN_4X0 is passed the same way in the third.
    ''' </summary>
    Private Const VER_UP_JV_LINK_CONNECT_010100 As String = "JvLinkConnect Ver.1.1.0"
    Private Const VER_UP_JRA_VAN_4X0 As String = "JraVan Ver.4.X.0"


    ''' <summary>
    ''' Returns True when the stored version was read and the chosen path succeeded. Returns False
    ''' if the stored version could not be read or an upgrade step failed. On an exception it shows
    ''' an error box and rethrows, so callers get the exception instead of False.
    ''' </summary>
    Public Function GfnInitVerUp() As Boolean
        Dim strMsg As String
        Dim intMajorPart As Integer
        Dim intMinorPart As Integer
        Dim intBuildPart As Integer

        Dim blnRtn As Boolean
        Dim blnVerCheck As Boolean
        Dim blnVerInitFlg As Boolean

        Try
            blnRtn = False
            blnVerCheck = False
            blnVerInitFlg = False

            Dim fvi As System.Diagnostics.FileVersionInfo
            Dim RtnVersion As mdlVerUp.Version

            ' File version of the running assembly; its major, minor and build parts are the
            ' target that the stored parts are compared with.
            fvi = System.Diagnostics.FileVersionInfo.GetVersionInfo(System.Reflection.Assembly.GetExecutingAssembly().Location)

            'Configファイルから、現在のVerを取得
            If MfnGetConfigDataVerInf(intMajorPart, intMinorPart, intBuildPart) = False Then
                ' If the stored version can't be read, stop with False before any upgrade or
                ' write.
                GfnInitVerUp = blnRtn
                Exit Function
            End If

            RtnVersion = SetVerToInt(VER_UP_000000)

            ' One part equal to -1 is enough to count as a first launch. Otherwise the parts are
            ' compared in order: major, then minor, then build. For example, stored 1.4.9 against
            ' file 1.5.2 has equal majors and 4 < 5, so an upgrade is needed. An equal or newer
            ' stored version falls to Else.
            If intMajorPart = RtnVersion.intMajorPart Or intMinorPart = RtnVersion.intMinorPart Or intBuildPart = RtnVersion.intBuildPart Then
                '初回起動
                blnVerCheck = True
            ElseIf intMajorPart < fvi.FileMajorPart Then
                'Major
                blnVerCheck = True
            ElseIf intMajorPart = fvi.FileMajorPart And intMinorPart < fvi.FileMinorPart Then
                'Minor
                blnVerCheck = True
            ElseIf intMajorPart = fvi.FileMajorPart And intMinorPart = fvi.FileMinorPart And intBuildPart < fvi.FileBuildPart Then
                'Build
                blnVerCheck = True
            Else
                blnVerCheck = False
            End If

            If blnVerCheck = True Then

                ' Starting True means a path is judged by the upgrade step it runs, and paths that
                ' run no step keep True.
                blnVerInitFlg = True
                RtnVersion = SetVerToInt(VER_UP_000000)

                If intMajorPart = RtnVersion.intMajorPart Or intMinorPart = RtnVersion.intMinorPart Or intBuildPart = RtnVersion.intBuildPart Then

                    '初回起動の場合
                    'バージョンアップを「JRA-VAN連想+DBファイル追加」を行う

                    If mdlMain.GblnDBConverFlg = False Then
                        ' GfnSetVerUp150 checks the same flag, so this notice appears at most once
                        ' per run.
                        strMsg = "馬見Nextデータファイル形式を最新版に変換します。"
                        MsgBox(strMsg, MsgBoxStyle.Information, "情報")
                        mdlMain.GblnDBConverFlg = True
                    End If

                    mdlMain.GfrmOpening.GfnSetlblItem("バージョンアップ処理中")
                    ' When the index step succeeds, the ByRef parts become 1.1.0, so the
                    ' comparison with the file version below sees that value. GfnSetVerUp150 is
                    ' not run on this path.
                    blnVerInitFlg = GfnSetVerUp100(intMajorPart, intMinorPart, intBuildPart)

                Else
                    'バージョンアップを行う

                    '追加修正後の1.5.0バージョンでバージョン判定を行う
                    RtnVersion = SetVerToInt(VER_UP_010500)

                    If blnVerInitFlg = True Then

                        ' Tests for a stored version strictly below 1.5.0, part by part. For
                        ' example, 1.4.9 qualifies but 1.5.0 and 1.5.3 do not. Those newer
                        ' versions only get the file version recorded below.
                        If intMajorPart < RtnVersion.intMajorPart Or (intMajorPart = RtnVersion.intMajorPart And intMinorPart < RtnVersion.intMinorPart) Or (intMajorPart = RtnVersion.intMajorPart And intMinorPart = RtnVersion.intMinorPart And intBuildPart < RtnVersion.intBuildPart) Then

                            '1.5.0より前のバージョンkあｒバージョンアップする場合

                            If mdlMain.GblnDBConverFlg = False Then
                                strMsg = "馬見Nextデータファイル形式を最新版に変換します。"
                                MsgBox(strMsg, MsgBoxStyle.Information, "情報")
                                mdlMain.GblnDBConverFlg = True
                            End If

                            mdlMain.GfrmOpening.GfnSetlblItem("バージョンアップ処理中")
                            blnVerInitFlg = GfnSetVerUp150(intMajorPart, intMinorPart, intBuildPart)
                            If blnVerInitFlg = True Then
                                ' Set only after the 1.5.0 conversion succeeded.
                                mdlMain.GblnDataTransFlg = True
                            End If
                        Else
                            '何もしない
                        End If
                    Else
                        '何もしない
                    End If

                End If

            Else
                '何もしない
                blnVerInitFlg = True

            End If

            If blnVerInitFlg = True Then
                ' Records the running file version whenever it differs from the parts now held.
                ' This covers upgrades, first launches and a stored version newer than the file.
                ' For example, stored 2.0.0 with file 1.9.0 takes the Else branch and is rewritten
                ' to 1.9.0.
                If intMajorPart <> fvi.FileMajorPart Or intMinorPart <> fvi.FileMinorPart Or intBuildPart <> fvi.FileBuildPart Then

                    'バージョン情報書き込み
                    If MfnSetConfigDataVerInf(fvi.FileMajorPart, fvi.FileMinorPart, fvi.FileBuildPart) = True Then
                        blnVerInitFlg = True
                    End If

                End If

            End If

            GfnInitVerUp = blnVerInitFlg

        Catch Exc As Exception
            GfnInitVerUp = False

            strMsg = "エラーが発生したため起動できません。"
            MsgBox(strMsg, MsgBoxStyle.Critical, "エラー")

            ' The exception is rethrown after the message, so the False assigned above never
            ' reaches the caller.
            Throw Exc
        Finally
        End Try
    End Function


    ''' <summary>
    ''' Acts only when the stored minor part is at most 1 and the build part is negative, as with
    ''' the -1 sentinel; otherwise it returns True with nothing done. Inside, the index step and
    ''' both settings writes are each attempted even after an earlier failure, and any failure makes
    ''' the result False.
    ''' </summary>
    Public Function GfnSetVerUp100(ByRef RintMajorPart As Integer, ByRef RintMinorPart As Integer, ByRef RintBuildPart As Integer) As Boolean

        Try
            GfnSetVerUp100 = True

            'JRA-VAN連想インデックス追加
            If RintMinorPart <= 1 AndAlso RintBuildPart < 0 Then

                If mdlVerUp.GfnVerUpAddIndex_JRAVAN110(RintMajorPart, RintMinorPart, RintBuildPart) = True Then
                Else
                    GfnSetVerUp100 = False
                End If

                '起動時表示画面
                If clsUMA_CONFIG.GfnSetData(mdlUmaCmn.clsUmaDb, "環境設定", "起動時表示画面", "画面", CStr(mdlUmaCmn.InitDispForm)) = False Then
                    GfnSetVerUp100 = False
                End If

                '速報自動受信起動有無
                If clsUMA_CONFIG.GfnSetBoolean(mdlUmaCmn.clsUmaDb, "環境設定", "速報自動受信", "起動有無", mdlUmaCmn.WatchEvent) = True Then
                Else
                    GfnSetVerUp100 = False
                End If

            End If

        Catch Exc As Exception
            GfnSetVerUp100 = False
            Throw Exc
        Finally
        End Try
    End Function


    ''' <summary>
    ''' Adds one index to JV_HC_HANRO and two to JV_RC_RECORD. The loop stops at the first nonzero
    ''' result from GfnTableAddIndex. Only when every index was added is 1.1.0 recorded in the
    ''' settings and in the caller's parts.
    ''' </summary>
    Public Function GfnVerUpAddIndex_JRAVAN110(ByRef RintMajorPart As Integer, ByRef RintMinorPart As Integer, ByRef RintBuildPart As Integer) As Boolean

        Dim VblnRtn As Boolean
        Dim i As Integer
        Dim VintRtn As Integer
        Dim VaryFieldInfoIdx(0) As AmsDb.AmsDb.FieldInfo
        Dim strTableName As String
        Dim VushtIndexType As UInt16

        VblnRtn = True

        Try
            For i = 0 To 2
                ' Reset before SetFieldInfo fills it for the index of this pass.
                VaryFieldInfoIdx = Nothing

                Select Case i
                    Case 0
                        strTableName = "JV_HC_HANRO"
                        VushtIndexType = CType(UmaJVData.JVData_IndexInf.eIndexType.INDEX_TRAINING_1_TY_HC, UInt16)
                        UmaJVData.JVData_IndexInf.JV_HC_HANRO_INDEX_1.SetFieldInfo(VaryFieldInfoIdx)

                    Case 1
                        strTableName = "JV_RC_RECORD"
                        VushtIndexType = CType(UmaJVData.JVData_IndexInf.eIndexType.INDEX_RACE_1_TY_RC, UInt16)
                        UmaJVData.JVData_IndexInf.JV_RC_RECORD_INDEX_1.SetFieldInfo(VaryFieldInfoIdx)

                    Case 2
                        strTableName = "JV_RC_RECORD"
                        VushtIndexType = CType(UmaJVData.JVData_IndexInf.eIndexType.INDEX_RACE_2_TY_RC, UInt16)
                        UmaJVData.JVData_IndexInf.JV_RC_RECORD_INDEX_2.SetFieldInfo(VaryFieldInfoIdx)

                    ' Not reached for i from 0 to 2; it gives both variables a value on every
                    ' path.
                    Case Else
                        strTableName = ""
                        VushtIndexType = 0
                End Select

                'JRA-VAN連想のインデックス追加
                VintRtn = mdlUmaCmn.clsJvnDb.GfnTableAddIndex(strTableName, VushtIndexType, VaryFieldInfoIdx)
                ' A nonzero code counts as failure. Indexes added in earlier passes are not
                ' removed here, and the version is not written.
                If VintRtn <> 0 Then
                    VblnRtn = False
                    Exit For
                End If
            Next i

            'バージョン情報書き込み
            If VblnRtn AndAlso MfnSetConfigDataVerInf(1, 1, 0) = True Then
                ' The caller's parts match what was just stored, so GfnInitVerUp compares the file
                ' version against 1.1.0.
                RintMajorPart = 1
                RintMinorPart = 1
                RintBuildPart = 0
                VblnRtn = True
            End If

        Catch Exc As Exception
            VblnRtn = False
            Throw Exc
        End Try

        Return VblnRtn

    End Function

    ''' <summary>
    ''' Checks the databases. The first conversion runs only when the check fails with the
    ''' convert-data-file code. Two more conversions follow in order, each only if the step before
    ''' it returned True. Finally 1.5.0 is recorded when every step succeeded.
    ''' </summary>
    Public Function GfnSetVerUp150(ByRef RintMajorPart As Integer, ByRef RintMinorPart As Integer, ByRef RintBuildPart As Integer) As Boolean

        Dim frmJvLinkCls As JvLinkConnect.frmJvLinkDll

        Try
            GfnSetVerUp150 = True

            frmJvLinkCls = New JvLinkConnect.frmJvLinkDll()

            frmJvLinkCls.DbPath = mdlUmaCmn.JRAVANDBFolder
            frmJvLinkCls.JvLinkSID = "YOUR_JVLINK_SOFTWARE_ID"
            frmJvLinkCls.DbConvertExecuteFlg = True
            frmJvLinkCls.DbConvertMsgType = JvLinkConnect.clsDbCreate.eDbConvertMsgType.UMAVIEWNEXT

            'データベースチェック
            GfnSetVerUp150 = frmJvLinkCls.GfnDatabaseCheck()

            '現在の馬ビューエラーコードを取得
            Dim CurrentErrcode = CInt(frmJvLinkCls.DbAmsErrCode)

            ' Any other failure code leaves the result False, so both later steps and the version
            ' write are skipped.
            If GfnSetVerUp150 = False AndAlso CurrentErrcode = AmsDb.AmsDb.DBERR_CODE_CONVERT_DATA_FILE Then

                Dim msg As String

                If mdlMain.GblnDBConverFlg = False Then
                    msg = "馬見Nextデータファイル形式を最新版に変換します。"
                    MsgBox(msg, MsgBoxStyle.Information, "情報")
                    mdlMain.GblnDBConverFlg = True
                End If

                mdlMain.GfrmOpening.GfnSetlblStatus("ファイル形式を最新版に変換中")
                ' Repaints the opening form so the new status is visible before the long
                ' conversion starts.
                mdlMain.GfrmOpening.Refresh()

                frmJvLinkCls.DbConvertExecuteFlg = True

                ' The conversion runs on a thread-pool task. Meanwhile this thread loops on
                ' Application.DoEvents until the task finishes, so the opening form keeps handling
                ' window messages.
                Dim task = System.Threading.Tasks.Task(Of Boolean).Run(Function() frmJvLinkCls.GfnDatabaseConvert(""))

                Do Until (task.IsCompleted)
                    Application.DoEvents()
                Loop

                ' If the task faulted, Result throws an AggregateException wrapping the error, and
                ' the Catch below handles it.
                GfnSetVerUp150 = task.Result

            End If

            ' Reached after a successful conversion, or when the check passed with no conversion
            ' needed.
            If GfnSetVerUp150 = True Then

                mdlMain.GfrmOpening.GfnSetlblStatus("ファイル形式を最新版に変換中(Download)")
                mdlMain.GfrmOpening.Refresh()

                Dim task2 = System.Threading.Tasks.Task(Of Boolean).Run(Function() frmJvLinkCls.GfnDatabaseConvert(VER_UP_JV_LINK_CONNECT_010100))

                Do Until (task2.IsCompleted)
                    Application.DoEvents()
                Loop

                GfnSetVerUp150 = task2.Result

            End If

            If GfnSetVerUp150 = True Then

                mdlMain.GfrmOpening.GfnSetlblStatus("ファイル形式を最新版に変換中(JRA-VAN)")
                mdlMain.GfrmOpening.Refresh()

                Dim task3 = System.Threading.Tasks.Task(Of Boolean).Run(Function() frmJvLinkCls.GfnDatabaseConvert(VER_UP_JRA_VAN_4X0))

                Do Until (task3.IsCompleted)
                    Application.DoEvents()
                Loop

                GfnSetVerUp150 = task3.Result

            End If

            'バージョン情報書き込み
            If GfnSetVerUp150 = True AndAlso MfnSetConfigDataVerInf(1, 5, 0) = True Then
                RintMajorPart = 1
                RintMinorPart = 5
                RintBuildPart = 0

                GfnSetVerUp150 = True
            End If

        Catch Exc As Exception
            GfnSetVerUp150 = False
            Throw Exc
        Finally
            ' Releases the form, then drops the reference held here.
            If frmJvLinkCls IsNot Nothing Then
                frmJvLinkCls.Dispose()
            End If
            frmJvLinkCls = Nothing
        End Try
    End Function


    ''' <summary>
    ''' All three reads are attempted even after one fails, and the result is False if any read
    ''' failed. Each read is given -1, the value VER_UP_000000 parses to, which GfnInitVerUp treats
    ''' as a first launch.
    ''' </summary>
    Public Function MfnGetConfigDataVerInf(ByRef RintMajorPart As Integer, ByRef RintMinorPart As Integer, ByRef RintBuildPart As Integer) As Boolean

        Try
            MfnGetConfigDataVerInf = True

            'メジャー番号
            If (clsUMA_CONFIG.GfnGetInteger(mdlUmaCmn.clsUmaDb, "バージョン情報", "ファイルバージョン", "メジャー番号", -1, RintMajorPart) = False) Then
                MfnGetConfigDataVerInf = False
            End If

            'マイナー番号
            If (clsUMA_CONFIG.GfnGetInteger(mdlUmaCmn.clsUmaDb, "バージョン情報", "ファイルバージョン", "マイナー番号", -1, RintMinorPart) = False) Then
                MfnGetConfigDataVerInf = False
            End If

            'ビルド番号
            If (clsUMA_CONFIG.GfnGetInteger(mdlUmaCmn.clsUmaDb, "バージョン情報", "ファイルバージョン", "ビルド番号", -1, RintBuildPart) = False) Then
                MfnGetConfigDataVerInf = False
            End If

        Catch Exc As Exception
            Throw Exc
        Finally
        End Try
    End Function


    ''' <summary>
    ''' Writes each part as a string under the same section and keys that MfnGetConfigDataVerInf
    ''' reads. Returns False if any write reports failure.
    ''' </summary>
    Public Function MfnSetConfigDataVerInf(ByVal VintMajorPart As Integer, ByVal VintMinorPart As Integer, ByVal VintBuildPart As Integer) As Boolean
        Try
            MfnSetConfigDataVerInf = True

            'メジャー番号
            If (clsUMA_CONFIG.GfnSetData(mdlUmaCmn.clsUmaDb, "バージョン情報", "ファイルバージョン", "メジャー番号", CStr(VintMajorPart)) = False) Then
                MfnSetConfigDataVerInf = False
            End If

            'マイナー番号
            If (MfnSetConfigDataVerInf = True) And (clsUMA_CONFIG.GfnSetData(mdlUmaCmn.clsUmaDb, "バージョン情報", "ファイルバージョン", "マイナー番号", CStr(VintMinorPart)) = False) Then
                MfnSetConfigDataVerInf = False
            End If

            'ビルド番号
            If (MfnSetConfigDataVerInf = True) And (clsUMA_CONFIG.GfnSetData(mdlUmaCmn.clsUmaDb, "バージョン情報", "ファイルバージョン", "ビルド番号", CStr(VintBuildPart)) = False) Then
                MfnSetConfigDataVerInf = False
            End If

        Catch Exc As Exception
            Throw Exc
        Finally
        End Try
    End Function


    ''' <summary>
    ''' Splits on dots and parses the first three pieces into major, minor and build. Missing pieces
    ''' stay 0 and extra pieces are ignored. A piece that fails to parse becomes 0, because
    ''' Integer.TryParse sets its output to 0 on failure. For example, "1.5.0" gives 1, 5, 0; "1.5"
    ''' gives 1, 5, 0; "-1.-1.-1" gives -1 for each part.
    ''' </summary>
    Private Function SetVerToInt(ByVal VstrVersion As String) As Version

        Dim i As Integer
        Dim VintRtn As Integer
        Dim VstrVer() As String

        i = 0

        SetVerToInt = New Version()
        SetVerToInt.intMajorPart = 0
        SetVerToInt.intMinorPart = 0
        SetVerToInt.intBuildPart = 0

        For Each Ver As String In VstrVersion.Split(New Char() {"."c})
            Integer.TryParse(Ver, VintRtn)

            Select Case i

                Case 0
                    SetVerToInt.intMajorPart = VintRtn

                Case 1
                    SetVerToInt.intMinorPart = VintRtn

                Case 2
                    SetVerToInt.intBuildPart = VintRtn

            End Select
            i = i + 1

        Next

    End Function


    ''' <summary>
    ''' Plain holder for the three parsed parts, each starting at 0 in the constructor.
    ''' </summary>
    Public Class Version
        Public intMajorPart As Integer
        Public intMinorPart As Integer
        Public intBuildPart As Integer

        Sub New()
            intMajorPart = 0
            intMinorPart = 0
            intBuildPart = 0
        End Sub
    End Class
End Module
