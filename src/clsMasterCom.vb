''' <summary>
''' Reads single records by exact key into structs owned by the caller, and turns race records and
''' placing counts into display text and DataTable rows for grids. Each lookup builds an index key
''' and reads one record in key-equal mode through GfnDataSelect. It loads that record into a ByRef
''' struct and disposes its own AMSDatabase in Finally. A failed read goes to GfnSetRetryFlag, and
''' callers then check RfrmBase.RetryFlag to stop early. GsbSetMasterRaceInf merges the race and
''' start-time lookups into MASTER_RACE_INF, which GfnSetDataJyushoShori turns into a race name, a
''' summary line and a tooltip.
''' </summary>
Public Class clsMasterCom
#Region "列挙型の定義"
    ''' <summary>
    ''' Members take the values 0 to 7 in declaration order (RACE = 0, KEITO = 7). Reordering or
    ''' inserting a member shifts every value after it, which matters wherever these integers are
    ''' stored or compared.
    ''' </summary>
    Public Enum eSyubetsu As Integer
        RACE        'レース
        UMA         '競争馬
        KISYU       '騎手
        CHOKYOSHI   '調教師
        BANUSHI     '馬主
        SEISANSHA   '生産者
        HANSHOKUBA  '繁殖馬
        KEITO       '系統情報
    End Enum
#End Region

#Region "定数定義"
    ''' <summary>
    ''' Label texts, one for each eSyubetsu member and in the same order. Being Const, their values
    ''' are compiled into every caller that uses them, so a change needs those callers rebuilt.
    ''' </summary>
    Public Const RACE As String = "レース"
    Public Const MUMA As String = "競走馬"
    Public Const MKISHU As String = "騎手"
    Public Const MCHOKYOSHI As String = "調教師"
    Public Const MBANUSHI As String = "馬主"
    Public Const MSEISANSHA As String = "生産者"
    Public Const MHANSHOKUBA As String = "繁殖馬"
    Public Const MKEITO As String = "系統情報"
#End Region

    ''' <summary>
    ''' 競走馬マスタ取得
    ''' </summary>
    ''' <param name="VstrCode">
    ''' 血統登録番号
    ''' </param>
    ''' <param name="RstcJV_UM_UMA">
    ''' 戻りデータセット
    ''' </param>
    ''' <returns>
    ''' True：成功、False：失敗
    ''' </returns>
    ''' <remarks></remarks>
    Public Shared Function GfnSelectJV_UM_UMA(ByVal VstrCode As String,
                                              ByRef RstcJV_UM_UMA As UmaJVData.JVLink_Stluct.JV_UM_UMA,
                                              ByRef RfrmBase As frmUmaBase) As Boolean
        ' Reads one record from JV_UM_UMA whose KettoNum matches exactly and loads it into the
        ' caller's struct. It returns True only when the read succeeds and the header DataKubun is
        ' not "0". A blank code returns False without any read. The With block makes the
        ' unqualified .Initialize, .SetData and .head below act on RstcJV_UM_UMA itself, so the
        ' caller sees the parsed record even when the result is False.
        With RstcJV_UM_UMA
            ' A new database object over clsJvnDb is created for each call and disposed in Finally
            ' on every path, so no instance outlives the lookup.
            Dim objJvAms As New AMSDatabase.AMSDatabase(clsJvnDb)

            Dim blnRet As Boolean                                       '戻り値
            Dim intRet As Integer                                       '戻り値(Database Access)
            Dim blnFound As Boolean                                     'レコード発見
            Dim strData As String                                       '読み込みレコード
            ' Set below to key-equal read mode, so only a record whose key matches the built index
            ' exactly is returned.
            Dim lngMode As Integer                                      '検索モード
            'インデックス検索用
            Dim stcIndex As New UmaJVData.JVData_IndexInf.JV_UM_UMA_INDEX_0

            Try
                '初期化
                blnRet = False

                ' A blank or whitespace-only code leaves blnRet False and skips the read, while
                ' Finally still runs. A code of Nothing throws from Trim instead, and the Catch
                ' passes the exception on.
                If VstrCode.Trim().ToString() = "" Then Exit Try

                '変数初期化
                strData = ""

                'インデックス検索
                stcIndex.Initialize()

                '血統登録番号セット
                stcIndex.KettoNum = VstrCode.Trim().ToString()

                'インデックス検索用のキーセット
                stcIndex.SetIndex()

                '------------------------------
                'レコード検索
                '------------------------------
                lngMode = AmsDb.AmsDb.READMODE.READ_KEY_EQUAL

                'データベースよりデータの取得
                intRet = GfnDataSelect(objJvAms,
                                       "JV_UM_UMA",
                                       0,
                                       stcIndex.stcIndexInfo,
                                       AmsDb.AmsDb.COMPPARE.EQUAL,
                                       lngMode,
                                       strData)

                ' Only a zero result counts as a successful read. Any other code is handed to
                ' GfnSetRetryFlag, after which callers such as GsbSetMasterRaceInf read
                ' RfrmBase.RetryFlag to decide whether to stop.
                If intRet = 0 Then
                    '-------------------------------
                    'データベースからの読込み成功
                    '-------------------------------
                    'レコードセット
                    .Initialize()
                    ' Initialize resets the caller's struct before SetData parses strData into it.
                    ' A struct reused across several lookups therefore starts from its initial
                    ' state each time.
                    .SetData(strData)

                    ' DataKubun "0" marks a record that was read but is not usable. The struct
                    ' still holds the parsed data, yet the method returns False.
                    If .head.DataKubun <> "0" Then
                        blnRet = True
                    End If
                Else
                    '-------------------------------
                    'データベースからの読込み失敗
                    '-------------------------------
                    '失敗した場合はリトライするか確認する
                    GfnSetRetryFlag(RfrmBase, intRet)
                End If
            Catch ex As Exception
                ' Exceptions go back to the caller, and the Finally block below still disposes the
                ' database object before they leave.
                Throw ex
            Finally
                'インデックス検索用変数の終了処理
                'インデックス検索用準備の解放
                'オブジェクト廃棄
                stcIndex = Nothing

                ' Disposal runs on the blank-code exit, after a failed read and when an exception
                ' is rethrown. Setting the variable to Nothing afterwards only drops the local
                ' reference.
                objJvAms.Dispose()
                objJvAms = Nothing
            End Try

            '戻り値セット
            Return blnRet

        End With
    End Function

    ''' <summary>
    ''' 渾名の履歴マスタ取得
    ''' </summary>
    ''' <param name="VstrCode">
    ''' 血統登録番号
    ''' </param>
    ''' <param name="RstcJV_HY_BAMEIORIGIN">
    ''' 戻りデータセット
    ''' </param>
    ''' <returns>
    ''' True：成功、False：失敗
    ''' </returns>
    ''' <remarks></remarks>
    Public Shared Function GfnSelectJV_HY_BAMEIORIGIN(ByVal VstrCode As String,
                                                      ByRef RstcJV_HY_BAMEIORIGIN As UmaJVData.JVLink_Stluct.JV_HY_BAMEIORIGIN,
                                                      ByRef RfrmBase As frmUmaBase) As Boolean
        ' Same exact-key lookup as GfnSelectJV_UM_UMA, here on JV_HY_BAMEIORIGIN keyed by
        ' KettoNum. It returns True only for a zero read result whose header DataKubun is not "0".
        With RstcJV_HY_BAMEIORIGIN
            Dim objJvAms As New AMSDatabase.AMSDatabase(clsJvnDb)

            Dim blnRet As Boolean                                       '戻り値
            Dim intRet As Integer                                       '戻り値(Database Access)
            Dim blnFound As Boolean                                     'レコード発見
            Dim strData As String                                       '読み込みレコード
            Dim lngMode As Integer                                      '検索モード
            'インデックス検索用
            Dim stcIndex As New UmaJVData.JVData_IndexInf.JV_HY_BAMEIORIGIN_INDEX_0

            Try
                '初期化
                blnRet = False

                ' A blank code returns False with no database read. A code of Nothing throws from
                ' Trim and is rethrown.
                If VstrCode.Trim().ToString() = "" Then Exit Try

                '変数初期化
                strData = ""

                'インデックス検索
                stcIndex.Initialize()

                '血統登録番号セット
                stcIndex.KettoNum = VstrCode.Trim().ToString()

                'インデックス検索用のキーセット
                stcIndex.SetIndex()

                '------------------------------
                'レコード検索
                '------------------------------
                lngMode = AmsDb.AmsDb.READMODE.READ_KEY_EQUAL

                'データベースよりデータの取得
                intRet = GfnDataSelect(objJvAms,
                                       "JV_HY_BAMEIORIGIN",
                                       0,
                                       stcIndex.stcIndexInfo,
                                       AmsDb.AmsDb.COMPPARE.EQUAL,
                                       lngMode,
                                       strData)

                ' On success SetData is applied straight to the caller's struct with no Initialize
                ' call first. Unlike the JV_UM_UMA lookup, the struct is not reset before parsing
                ' here.
                If intRet = 0 Then
                    '-------------------------------
                    'データベースからの読込み成功
                    '-------------------------------
                    'レコードセット
                    .SetData(strData)

                    ' As in the other master lookups, a DataKubun of "0" leaves the parsed data in
                    ' place but makes the result False.
                    If .head.DataKubun <> "0" Then
                        blnRet = True
                    End If
                Else
                    '-------------------------------
                    'データベースからの読込み失敗
                    '-------------------------------
                    '失敗した場合はリトライするか確認する
                    GfnSetRetryFlag(RfrmBase, intRet)
                End If
            Catch ex As Exception
                Throw ex
            Finally
                'インデックス検索用変数の終了処理
                'インデックス検索用準備の解放
                'オブジェクト廃棄
                stcIndex = Nothing

                ' Released whether the read succeeded, failed or threw.
                objJvAms.Dispose()
                objJvAms = Nothing
            End Try

            '戻り値セット
            Return blnRet

        End With
    End Function

    ''' <summary>
    ''' 系統情報マスタ取得
    ''' </summary>
    ''' <param name="VstrCode">
    ''' 繁殖登録番号
    ''' </param>
    ''' <param name="RstcJV_BT_KEITO">
    ''' 戻りデータセット
    ''' </param>
    ''' <returns>
    ''' True：成功、False：失敗
    ''' </returns>
    ''' <remarks></remarks>
    Public Shared Function GfnSelectJV_BT_KEITO(ByVal VstrCode As String,
                                                ByRef RstcJV_BT_KEITO As UmaJVData.JVLink_Stluct.JV_BT_KEITO,
                                                ByRef RfrmBase As frmUmaBase) As Boolean
        ' Exact-key lookup on JV_BT_KEITO, keyed by HansyokuNum rather than KettoNum. It returns
        ' True only for a zero read result whose DataKubun is not "0".
        With RstcJV_BT_KEITO
            Dim objJvAms As New AMSDatabase.AMSDatabase(clsJvnDb)

            Dim blnRet As Boolean                                       '戻り値
            Dim intRet As Integer                                       '戻り値(Database Access)
            Dim blnFound As Boolean                                     'レコード発見
            Dim strData As String                                       '読み込みレコード
            Dim lngMode As Integer                                      '検索モード
            'インデックス検索用
            Dim stcIndex As New UmaJVData.JVData_IndexInf.JV_BT_KEITO_INDEX_0

            Try
                '初期化
                blnRet = False

                ' A blank key exits with False before the index is built; Finally still disposes
                ' the database object.
                If VstrCode.Trim().ToString() = "" Then Exit Try

                '変数初期化
                strData = ""

                'インデックス検索
                stcIndex.Initialize()

                '繁殖登録番号セット
                stcIndex.HansyokuNum = VstrCode.Trim().ToString()

                'インデックス検索用のキーセット
                stcIndex.SetIndex()

                '------------------------------
                'レコード検索
                '------------------------------
                lngMode = AmsDb.AmsDb.READMODE.READ_KEY_EQUAL

                'データベースよりデータの取得
                intRet = GfnDataSelect(objJvAms,
                                       "JV_BT_KEITO",
                                       0,
                                       stcIndex.stcIndexInfo,
                                       AmsDb.AmsDb.COMPPARE.EQUAL,
                                       lngMode,
                                       strData)

                ' A non-zero result skips parsing entirely, so the caller's struct keeps whatever
                ' it held before the call.
                If intRet = 0 Then
                    '-------------------------------
                    'データベースからの読込み成功
                    '-------------------------------
                    'レコードセット
                    .SetData(strData)

                    ' The struct is filled without a prior Initialize, and the "0" DataKubun test
                    ' decides the return value.
                    If .head.DataKubun <> "0" Then
                        blnRet = True
                    End If
                Else
                    '-------------------------------
                    'データベースからの読込み失敗
                    '-------------------------------
                    '失敗した場合はリトライするか確認する
                    GfnSetRetryFlag(RfrmBase, intRet)
                End If
            Catch ex As Exception
                Throw ex
            Finally
                'インデックス検索用変数の終了処理
                'インデックス検索用準備の解放
                'オブジェクト廃棄
                stcIndex = Nothing

                ' Disposed on every path, as in the other lookups.
                objJvAms.Dispose()
                objJvAms = Nothing
            End Try

            '戻り値セット
            Return blnRet

        End With
    End Function

    ''' <summary>
    ''' 騎手マスタ取得
    ''' </summary>
    ''' <param name="VstrCode">
    ''' 騎手コード
    ''' </param>
    ''' <param name="RstcJV_KS_KISYU">
    ''' 戻りデータセット
    ''' </param>
    ''' <returns>
    ''' True：成功、False：失敗
    ''' </returns>
    ''' <remarks></remarks>
    Public Shared Function GfnSelectJV_KS_KISYU(ByVal VstrCode As String,
                                                ByRef RstcJV_KS_KISYU As UmaJVData.JVLink_Stluct.JV_KS_KISYU,
                                                ByRef RfrmBase As frmUmaBase) As Boolean
        ' Exact-key lookup on JV_KS_KISYU keyed by KisyuCode. The struct is reset before parsing,
        ' and the result is True only for a zero read result with DataKubun other than "0".
        With RstcJV_KS_KISYU
            Dim objJvAms As New AMSDatabase.AMSDatabase(clsJvnDb)

            Dim blnRet As Boolean                                       '戻り値
            Dim intRet As Integer                                       '戻り値(Database Access)
            Dim blnFound As Boolean                                     'レコード発見
            Dim strData As String                                       '読み込みレコード
            Dim lngMode As Integer                                      '検索モード
            'インデックス検索用
            Dim stcIndex As New UmaJVData.JVData_IndexInf.JV_KS_KISYU_INDEX_0

            Try
                '初期化
                blnRet = False

                ' A blank code returns False without touching the database.
                If VstrCode.Trim().ToString() = "" Then Exit Try

                '変数初期化
                strData = ""

                'インデックス検索
                stcIndex.Initialize()

                '騎手コードセット
                stcIndex.KisyuCode = VstrCode.Trim().ToString()

                'インデックス検索用のキーセット
                stcIndex.SetIndex()

                '------------------------------
                'レコード検索
                '------------------------------
                lngMode = AmsDb.AmsDb.READMODE.READ_KEY_EQUAL

                'データベースよりデータの取得
                intRet = GfnDataSelect(objJvAms,
                                       "JV_KS_KISYU",
                                       0,
                                       stcIndex.stcIndexInfo,
                                       AmsDb.AmsDb.COMPPARE.EQUAL,
                                       lngMode,
                                       strData)

                ' Zero is success; any other code goes to the retry check and leaves the struct as
                ' it was.
                If intRet = 0 Then
                    '-------------------------------
                    'データベースからの読込み成功
                    '-------------------------------
                    'レコードセット
                    .Initialize()
                    ' Initialize runs just before this, so no fields from an earlier lookup
                    ' through the same struct are kept.
                    .SetData(strData)

                    ' A DataKubun of "0" yields False even though the record was read and parsed.
                    If .head.DataKubun <> "0" Then
                        blnRet = True
                    End If
                Else
                    '-------------------------------
                    'データベースからの読込み失敗
                    '-------------------------------
                    '失敗した場合はリトライするか確認する
                    GfnSetRetryFlag(RfrmBase, intRet)
                End If
            Catch ex As Exception
                Throw ex
            Finally
                'インデックス検索用変数の終了処理
                'インデックス検索用準備の解放
                'オブジェクト廃棄
                stcIndex = Nothing

                ' Disposed on every path, including rethrown exceptions.
                objJvAms.Dispose()
                objJvAms = Nothing
            End Try

            '戻り値セット
            Return blnRet

        End With
    End Function

    ''' <summary>
    ''' 調教師マスタ取得
    ''' </summary>
    ''' <param name="VstrCode">
    ''' 調教師コード
    ''' </param>
    ''' <param name="RstcJV_CH_CHOKYOSI">
    ''' 戻りデータセット
    ''' </param>
    ''' <returns>
    ''' True：成功、False：失敗
    ''' </returns>
    ''' <remarks></remarks>
    Public Shared Function GfnSelectJV_CH_CHOKYOSI(ByVal VstrCode As String,
                                                   ByRef RstcJV_CH_CHOKYOSI As UmaJVData.JVLink_Stluct.JV_CH_CHOKYOSI,
                                                   ByRef RfrmBase As frmUmaBase) As Boolean
        ' Exact-key lookup on JV_CH_CHOKYOSI keyed by ChokyosiCode, following the same steps as
        ' the JV_KS_KISYU lookup: reset, parse, then the "0" DataKubun test.
        With RstcJV_CH_CHOKYOSI
            Dim objJvAms As New AMSDatabase.AMSDatabase(clsJvnDb)

            Dim blnRet As Boolean                                       '戻り値
            Dim intRet As Integer                                       '戻り値(Database Access)
            Dim blnFound As Boolean                                     'レコード発見
            Dim strData As String                                       '読み込みレコード
            Dim lngMode As Integer                                      '検索モード
            'インデックス検索用
            Dim stcIndex As New UmaJVData.JVData_IndexInf.JV_CH_CHOKYOSI_INDEX_0

            Try
                '初期化
                blnRet = False

                ' A blank code returns False with no read.
                If VstrCode.Trim().ToString() = "" Then Exit Try

                '変数初期化
                strData = ""

                'インデックス検索
                stcIndex.Initialize()

                '調教師コードセット
                stcIndex.ChokyosiCode = VstrCode.Trim().ToString()

                'インデックス検索用のキーセット
                stcIndex.SetIndex()

                '------------------------------
                'レコード検索
                '------------------------------
                lngMode = AmsDb.AmsDb.READMODE.READ_KEY_EQUAL

                'データベースよりデータの取得
                intRet = GfnDataSelect(objJvAms,
                                       "JV_CH_CHOKYOSI",
                                       0,
                                       stcIndex.stcIndexInfo,
                                       AmsDb.AmsDb.COMPPARE.EQUAL,
                                       lngMode,
                                       strData)

                ' A non-zero result is passed to GfnSetRetryFlag and the struct is left unchanged.
                If intRet = 0 Then
                    '-------------------------------
                    'データベースからの読込み成功
                    '-------------------------------
                    'レコードセット
                    .Initialize()
                    ' Parsed only after Initialize has reset the caller's struct.
                    .SetData(strData)

                    ' True requires both a successful read and a DataKubun other than "0".
                    If .head.DataKubun <> "0" Then
                        blnRet = True
                    End If
                Else
                    '-------------------------------
                    'データベースからの読込み失敗
                    '-------------------------------
                    '失敗した場合はリトライするか確認する
                    GfnSetRetryFlag(RfrmBase, intRet)
                End If
            Catch ex As Exception
                Throw ex
            Finally
                'インデックス検索用変数の終了処理
                'インデックス検索用準備の解放
                'オブジェクト廃棄
                stcIndex = Nothing

                ' Disposed whether the read succeeded, failed or threw.
                objJvAms.Dispose()
                objJvAms = Nothing
            End Try

            '戻り値セット
            Return blnRet

        End With
    End Function

    ''' <summary>
    ''' 馬主マスタ取得
    ''' </summary>
    ''' <param name="VstrCode">
    ''' 馬主コード
    ''' </param>
    ''' <param name="RstcJV_BN_BANUSI">
    ''' 戻りデータセット
    ''' </param>
    ''' <returns>
    ''' True：成功、False：失敗
    ''' </returns>
    ''' <remarks></remarks>
    Public Shared Function GfnSelectJV_BN_BANUSI(ByVal VstrCode As String,
                                                 ByRef RstcJV_BN_BANUSI As UmaJVData.JVLink_Stluct.JV_BN_BANUSI,
                                                 ByRef RfrmBase As frmUmaBase) As Boolean
        ' Exact-key lookup on JV_BN_BANUSI keyed by BanusiCode, with the same reset, parse and
        ' DataKubun rules as the JV_KS_KISYU lookup.
        With RstcJV_BN_BANUSI
            Dim objJvAms As New AMSDatabase.AMSDatabase(clsJvnDb)

            Dim blnRet As Boolean                                       '戻り値
            Dim intRet As Integer                                       '戻り値(Database Access)
            Dim blnFound As Boolean                                     'レコード発見
            Dim strData As String                                       '読み込みレコード
            Dim lngMode As Integer                                      '検索モード
            'インデックス検索用
            Dim stcIndex As New UmaJVData.JVData_IndexInf.JV_BN_BANUSI_INDEX_0

            Try
                '初期化
                blnRet = False

                ' A blank code exits with False before any read.
                If VstrCode.Trim().ToString() = "" Then Exit Try

                '変数初期化
                strData = ""

                'インデックス検索
                stcIndex.Initialize()

                '馬主コードセット
                stcIndex.BanusiCode = VstrCode.Trim().ToString()

                'インデックス検索用のキーセット
                stcIndex.SetIndex()

                '------------------------------
                'レコード検索
                '------------------------------
                lngMode = AmsDb.AmsDb.READMODE.READ_KEY_EQUAL

                'データベースよりデータの取得
                intRet = GfnDataSelect(objJvAms,
                                       "JV_BN_BANUSI",
                                       0,
                                       stcIndex.stcIndexInfo,
                                       AmsDb.AmsDb.COMPPARE.EQUAL,
                                       lngMode,
                                       strData)

                ' Only a zero result is parsed; other codes go to the retry check.
                If intRet = 0 Then
                    '-------------------------------
                    'データベースからの読込み成功
                    '-------------------------------
                    'レコードセット
                    .Initialize()
                    ' Initialize clears the struct first, so SetData fills it from a known state.
                    .SetData(strData)

                    ' A "0" DataKubun gives False with the data still loaded.
                    If .head.DataKubun <> "0" Then
                        blnRet = True
                    End If
                Else
                    '-------------------------------
                    'データベースからの読込み失敗
                    '-------------------------------
                    '失敗した場合はリトライするか確認する
                    GfnSetRetryFlag(RfrmBase, intRet)
                End If
            Catch ex As Exception
                Throw ex
            Finally
                'インデックス検索用変数の終了処理
                'インデックス検索用準備の解放
                'オブジェクト廃棄
                stcIndex = Nothing

                ' Disposed on every path out of the Try.
                objJvAms.Dispose()
                objJvAms = Nothing
            End Try

            '戻り値セット
            Return blnRet

        End With
    End Function

    ''' <summary>
    ''' 服色画像マスタ取得
    ''' </summary>
    ''' <param name="VstrFukusyoku">
    ''' 服色コード
    ''' </param>
    ''' <param name="RstcFUKU_IMG">
    ''' 戻りデータセット
    ''' </param>
    ''' <returns>
    ''' True：成功、False：失敗
    ''' </returns>
    ''' <remarks></remarks>
    Public Shared Function GfnSelectFUKU_IMG(ByVal VstrFukusyoku As String,
                                             ByRef RstcFUKU_IMG As UmaJVData.JVLink_Stluct.FUKU_IMG,
                                             ByRef RfrmBase As frmUmaBase) As Boolean
        ' Loads an image record for a silks code from FUKU_IMG. If that read fails and no retry is
        ' pending, it falls back to the record keyed "No_Image". It returns True when either read
        ' succeeds and makes no DataKubun check. The code is not tested for blank, so a blank code
        ' is still looked up as an empty key.
        With RstcFUKU_IMG
            ' Filled by the database object's own GfnDataSelect with the raw record bytes, which
            ' the byte-array form of SetData then parses.
            Dim abytData() As Byte = Nothing                                    'レコード読込みバッファ
            ' This lookup calls GfnDataSelect on the database object itself, which returns bytes,
            ' rather than the shared helper that the other lookups use to get a string record.
            Dim objAmsDb As New AMSDatabase.AMSDatabase(clsJvnDb)               'Databaseクラス
            Dim lngMode As Integer                                              '検索モード
            Dim blnRet As Boolean                                               '戻り値
            Dim intRet As Integer
            'インデックス検索用
            Dim stcIndex As New UmaJVData.JVData_IndexInf.FUKU_IMG_INDEX_0
            Dim blnFound As Boolean        'レコード発見
            Try
                blnRet = False

                '服色コード指定
                'インデックス検索
                stcIndex.Initialize()

                '服色コードをセット
                stcIndex.Fukusyoku = VstrFukusyoku.Trim().ToString()

                'インデックス検索用のキーセット
                stcIndex.SetIndex()

                '検索モードセット
                lngMode = AmsDb.AmsDb.READMODE.READ_KEY_EQUAL

                'データベースよりデータの取得
                intRet = objAmsDb.GfnDataSelect("FUKU_IMG",
                                                0,
                                                stcIndex.stcIndexInfo,
                                                AmsDb.AmsDb.COMPPARE.EQUAL,
                                                lngMode,
                                                abytData)

                ' Zero means the requested code was found. Exit Try then skips the fallback read,
                ' and Finally still disposes the database.
                If intRet = 0 Then
                    '-------------------------------
                    'データベースからの読込み成功
                    '-------------------------------
                    RstcFUKU_IMG.SetData(abytData)
                    ' Set before Exit Try so the value returned after Finally reflects the first
                    ' read.
                    blnRet = True
                    Exit Try
                Else
                    '-------------------------------
                    'データベースからの読込み失敗
                    '-------------------------------
                    '失敗した場合はリトライするか確認する
                    GfnSetRetryFlag(RfrmBase, intRet)
                End If

                ' A retry pending after the first failure stops here with False, so the fallback
                ' read is not attempted.
                If RfrmBase.RetryFlag Then
                    blnRet = False
                    Exit Try
                End If

                '服色コードなしを指定
                stcIndex.Initialize()

                '服色コードをセット
                stcIndex.Fukusyoku = "No_Image"

                'インデックス検索用のキーセット
                stcIndex.SetIndex()

                '検索モードセット
                lngMode = AmsDb.AmsDb.READMODE.READ_KEY_EQUAL

                'データベースよりデータの取得
                intRet = objAmsDb.GfnDataSelect("FUKU_IMG",
                                                0,
                                                stcIndex.stcIndexInfo,
                                                AmsDb.AmsDb.COMPPARE.EQUAL,
                                                lngMode,
                                                abytData)

                ' The second read uses the fixed "No_Image" key. If it also fails, GfnSetRetryFlag
                ' runs again and blnRet stays False.
                If intRet = 0 Then
                    '-------------------------------
                    'データベースからの読込み成功
                    '-------------------------------
                    'レコードセット
                    Call RstcFUKU_IMG.SetData(abytData)
                    ' True here means the fallback record was loaded, not the one requested; the
                    ' return value alone does not tell the two cases apart.
                    blnRet = True
                Else
                    '-------------------------------
                    'データベースからの読込み失敗
                    '-------------------------------
                    '失敗した場合はリトライするか確認する
                    GfnSetRetryFlag(RfrmBase, intRet)
                End If

            Catch ex As Exception
                Throw ex
            Finally
                'インデックス検索用変数の終了処理
                'インデックス検索用準備の解放
                'オブジェクト廃棄
                stcIndex = Nothing
                ' Disposed after either read, on the early exit, or when an exception is rethrown.
                objAmsDb.Dispose()
                objAmsDb = Nothing
            End Try

            '戻り値セット
            Return blnRet

        End With
    End Function

    ''' <summary>
    ''' 生産者マスタ取得
    ''' </summary>
    ''' <param name="VstrCode">
    ''' 生産者コード
    ''' </param>
    ''' <param name="RstcJV_BR_BREEDER">
    ''' 戻りデータセット
    ''' </param>
    ''' <returns>
    ''' True：成功、False：失敗
    ''' </returns>
    ''' <remarks></remarks>
    Public Shared Function GfnSelectJV_BR_BREEDER(ByVal VstrCode As String,
                                                  ByRef RstcJV_BR_BREEDER As UmaJVData.JVLink_Stluct.JV_BR_BREEDER,
                                                  ByRef RfrmBase As frmUmaBase) As Boolean
        ' Exact-key lookup on JV_BR_BREEDER keyed by BreederCode, with reset before parsing and
        ' the "0" DataKubun test deciding the result.
        With RstcJV_BR_BREEDER
            Dim objJvAms As New AMSDatabase.AMSDatabase(clsJvnDb)

            Dim blnRet As Boolean                                       '戻り値
            Dim intRet As Integer                                       '戻り値(Database Access)
            Dim blnFound As Boolean                                     'レコード発見
            Dim strData As String                                       '読み込みレコード
            Dim lngMode As Integer                                      '検索モード
            'インデックス検索用
            Dim stcIndex As New UmaJVData.JVData_IndexInf.JV_BR_BREEDER_INDEX_0

            Try
                '初期化
                blnRet = False

                ' A blank code returns False without a read.
                If VstrCode.Trim().ToString() = "" Then Exit Try

                '変数初期化
                strData = ""

                'インデックス検索
                stcIndex.Initialize()

                '生産者コードセット
                stcIndex.BreederCode = VstrCode.Trim().ToString()

                'インデックス検索用のキーセット
                stcIndex.SetIndex()

                '------------------------------
                'レコード検索
                '------------------------------
                lngMode = AmsDb.AmsDb.READMODE.READ_KEY_EQUAL

                'データベースよりデータの取得
                intRet = GfnDataSelect(objJvAms,
                                       "JV_BR_BREEDER",
                                       0,
                                       stcIndex.stcIndexInfo,
                                       AmsDb.AmsDb.COMPPARE.EQUAL,
                                       lngMode,
                                       strData)

                ' A non-zero result leaves the struct untouched and goes to the retry check.
                If intRet = 0 Then
                    '-------------------------------
                    'データベースからの読込み成功
                    '-------------------------------
                    'レコードセット
                    .Initialize()
                    ' Initialize has just reset the struct, so SetData fills it from its initial
                    ' state.
                    .SetData(strData)

                    ' True only when DataKubun is something other than "0".
                    If .head.DataKubun <> "0" Then
                        blnRet = True
                    End If
                Else
                    '-------------------------------
                    'データベースからの読込み失敗
                    '-------------------------------
                    '失敗した場合はリトライするか確認する
                    GfnSetRetryFlag(RfrmBase, intRet)
                End If
            Catch ex As Exception
                Throw ex
            Finally
                'インデックス検索用変数の終了処理
                'インデックス検索用準備の解放
                'オブジェクト廃棄
                stcIndex = Nothing

                ' Released on every path, including the blank-code exit.
                objJvAms.Dispose()
                objJvAms = Nothing
            End Try

            '戻り値セット
            Return blnRet

        End With
    End Function

    ''' <summary>
    ''' 繁殖馬マスタ取得
    ''' </summary>
    ''' <param name="VstrCode">
    ''' 繁殖登録番号
    ''' </param>
    ''' <param name="RstcJV_HN_HANSYOKU">
    ''' 戻りデータセット
    ''' </param>
    ''' <returns>
    ''' True：成功、False：失敗
    ''' </returns>
    ''' <remarks></remarks>
    Public Shared Function GfnSelectJV_HN_HANSYOKU(ByVal VstrCode As String,
                                                   ByRef RstcJV_HN_HANSYOKU As UmaJVData.JVLink_Stluct.JV_HN_HANSYOKU,
                                                   ByRef RfrmBase As frmUmaBase) As Boolean
        ' Exact-key lookup on JV_HN_HANSYOKU, keyed by HansyokuNum like the JV_BT_KEITO lookup. It
        ' returns True only for a zero read result with DataKubun other than "0".
        With RstcJV_HN_HANSYOKU
            Dim objJvAms As New AMSDatabase.AMSDatabase(clsJvnDb)

            Dim blnRet As Boolean                                       '戻り値
            Dim intRet As Integer                                       '戻り値(Database Access)
            Dim blnFound As Boolean                                     'レコード発見
            Dim strData As String                                       '読み込みレコード
            Dim lngMode As Integer                                      '検索モード
            'インデックス検索用
            Dim stcIndex As New UmaJVData.JVData_IndexInf.JV_HN_HANSYOKU_INDEX_0

            Try
                '初期化
                blnRet = False

                ' A blank number exits with False before the index is set.
                If VstrCode.Trim().ToString() = "" Then Exit Try

                '変数初期化
                strData = ""

                'インデックス検索
                stcIndex.Initialize()

                '繁殖登録番号セット
                stcIndex.HansyokuNum = VstrCode.Trim().ToString()

                'インデックス検索用のキーセット
                stcIndex.SetIndex()

                '------------------------------
                'レコード検索
                '------------------------------
                lngMode = AmsDb.AmsDb.READMODE.READ_KEY_EQUAL

                'データベースよりデータの取得
                intRet = GfnDataSelect(objJvAms,
                                       "JV_HN_HANSYOKU",
                                       0,
                                       stcIndex.stcIndexInfo,
                                       AmsDb.AmsDb.COMPPARE.EQUAL,
                                       lngMode,
                                       strData)

                ' Zero means success; the struct is then parsed without a prior Initialize.
                If intRet = 0 Then
                    '-------------------------------
                    'データベースからの読込み成功
                    '-------------------------------
                    'レコードセット
                    .SetData(strData)

                    ' A DataKubun of "0" keeps the parsed data but returns False.
                    If .head.DataKubun <> "0" Then
                        blnRet = True
                    End If
                Else
                    '-------------------------------
                    'データベースからの読込み失敗
                    '-------------------------------
                    '失敗した場合はリトライするか確認する
                    GfnSetRetryFlag(RfrmBase, intRet)
                End If
            Catch ex As Exception
                Throw ex
            Finally
                'インデックス検索用変数の終了処理
                'インデックス検索用準備の解放
                'オブジェクト廃棄
                stcIndex = Nothing

                ' Disposed on every path.
                objJvAms.Dispose()
                objJvAms = Nothing
            End Try

            '戻り値セット
            Return blnRet

        End With
    End Function

    ''' <summary>
    ''' レースデータ取得
    ''' </summary>
    ''' <param name="RstcRACE_ID">
    ''' レース情報
    ''' </param>
    ''' <param name="RstcJV_RA_RACE">
    ''' 戻りデータセット
    ''' </param>
    ''' <returns>
    ''' True：成功、False：失敗
    ''' </returns>
    ''' <remarks></remarks>
    Public Shared Function GfnSelectJV_RA_RACE(ByRef RstcRACE_ID As UmaJVData.JVLink_Stluct.RACE_ID,
                                               ByRef RstcJV_RA_RACE As UmaJVData.JVLink_Stluct.JV_RA_RACE,
                                               ByRef RfrmBase As frmUmaBase) As Boolean
        ' Reads one race from JV_RA_RACE by its six-part id. It differs from the master lookups in
        ' two ways: every id part must be non-blank, and any successful read returns True
        ' regardless of DataKubun. GsbSetMasterRaceInf inspects DataKubun itself afterwards.
        With RstcJV_RA_RACE
            Dim objJvAms As New AMSDatabase.AMSDatabase(clsJvnDb)

            Dim blnRet As Boolean                                       '戻り値
            Dim intRet As Integer                                       '戻り値(Database Access)
            Dim blnFound As Boolean                                     'レコード発見
            Dim strData As String                                       '読み込みレコード
            Dim lngMode As Integer                                      '検索モード
            'インデックス検索用
            Dim stcIndex As New UmaJVData.JVData_IndexInf.JV_RA_RACE_INDEX_0

            Try
                '初期化
                blnRet = False

                '変数初期化
                strData = ""

                ' Year, MonthDay, JyoCD, Kaiji, Nichiji and RaceNum are each checked in turn. The
                ' first blank part exits with False before any read. A part that is Nothing throws
                ' from Trim instead.
                If RstcRACE_ID.Year.Trim().ToString() = "" Then Exit Try
                If RstcRACE_ID.MonthDay.Trim().ToString() = "" Then Exit Try
                If RstcRACE_ID.JyoCD.Trim().ToString() = "" Then Exit Try
                If RstcRACE_ID.Kaiji.Trim().ToString() = "" Then Exit Try
                If RstcRACE_ID.Nichiji.Trim().ToString() = "" Then Exit Try
                If RstcRACE_ID.RaceNum.Trim().ToString() = "" Then Exit Try

                'インデックス検索
                stcIndex.Initialize()

                '開催年月日セット
                stcIndex.Year = RstcRACE_ID.Year.Trim().ToString()
                ' Each id part is trimmed into the index struct. All six must be assigned before
                ' SetIndex, which builds the search key from them.
                stcIndex.MonthDay = RstcRACE_ID.MonthDay.Trim().ToString()
                stcIndex.JyoCD = RstcRACE_ID.JyoCD.Trim().ToString()

                '開催回次目セット
                stcIndex.Kaiji = RstcRACE_ID.Kaiji.Trim().ToString()

                '開催回次目セット
                stcIndex.Nichiji = RstcRACE_ID.Nichiji.Trim().ToString()

                'レース番号セット
                stcIndex.RaceNum = RstcRACE_ID.RaceNum.Trim().ToString()

                'インデックス検索用のキーセット
                stcIndex.SetIndex()

                '------------------------------
                'レコード検索
                '------------------------------
                lngMode = AmsDb.AmsDb.READMODE.READ_KEY_EQUAL

                'データベースよりデータの取得
                intRet = GfnDataSelect(objJvAms,
                                       "JV_RA_RACE",
                                       0,
                                       stcIndex.stcIndexInfo,
                                       AmsDb.AmsDb.COMPPARE.EQUAL,
                                       lngMode,
                                       strData)

                ' Only a zero result is parsed. Any other code goes to GfnSetRetryFlag, and the
                ' caller then decides via RfrmBase.RetryFlag whether to continue.
                If intRet = 0 Then
                    '-------------------------------
                    'データベースからの読込み成功
                    '-------------------------------
                    'レコードセット
                    .Initialize()
                    ' The struct was reset just before, so the race record is parsed into a clean
                    ' struct.
                    .SetData(strData)

                    ' There is no DataKubun test here, so every record that is read returns True,
                    ' whatever its data kind.
                    blnRet = True
                Else
                    '-------------------------------
                    'データベースからの読込み失敗
                    '-------------------------------
                    '失敗した場合はリトライするか確認する
                    GfnSetRetryFlag(RfrmBase, intRet)
                End If
            Catch ex As Exception
                Throw ex
            Finally
                'インデックス検索用変数の終了処理
                'インデックス検索用準備の解放
                'オブジェクト廃棄
                stcIndex = Nothing

                ' Disposed on every path, including the early exits for blank id parts.
                objJvAms.Dispose()
                objJvAms = Nothing
            End Try

            '戻り値セット
            Return blnRet

        End With
    End Function

    ''' <summary>
    ''' 出走馬名表データ取得
    ''' </summary>
    ''' <param name="VstrYear">
    ''' 開催年
    ''' </param>
    ''' <param name="VstrMonthDay">
    ''' 開催月日
    ''' </param>
    ''' <param name="RstcJV_WF_INFO">
    ''' 戻りデータセット
    ''' </param>
    ''' <returns>
    ''' True：成功、False：失敗
    ''' </returns>
    ''' <remarks></remarks>
    Public Shared Function GfnSelectJV_WF_INFO(ByVal VstrYear As String,
                                               ByVal VstrMonthDay As String,
                                               ByRef RstcJV_WF_INFO As UmaJVData.JVLink_Stluct.JV_WF_INFO,
                                               ByRef RfrmBase As frmUmaBase) As Boolean
        ' Reads the JV_WF_INFO record keyed by Year and MonthDay only, and both must be non-blank.
        ' It returns True only for a zero read result with DataKubun other than "0", and the
        ' struct is reset before parsing.
        With RstcJV_WF_INFO
            Dim objJvAms As New AMSDatabase.AMSDatabase(clsJvnDb)

            Dim blnRet As Boolean                                       '戻り値
            Dim intRet As Integer                                       '戻り値(Database Access)
            Dim blnFound As Boolean                                     'レコード発見
            Dim strData As String                                       '読み込みレコード
            Dim lngMode As Integer                                      '検索モード
            'インデックス検索用
            Dim stcIndex As New UmaJVData.JVData_IndexInf.JV_WF_INFO_INDEX_0

            Try
                '初期化
                blnRet = False

                '変数初期化
                strData = ""

                ' Either part being blank returns False with no read; a Nothing part throws from
                ' Trim.
                If VstrYear.Trim().ToString() = "" Then Exit Try
                If VstrMonthDay.Trim().ToString() = "" Then Exit Try

                'インデックス検索
                stcIndex.Initialize()

                '開催年月日セット
                stcIndex.Year = VstrYear.Trim().ToString()
                ' Only Year and MonthDay are assigned before SetIndex; every other index field
                ' keeps the value Initialize gave it.
                stcIndex.MonthDay = VstrMonthDay.Trim().ToString()

                'インデックス検索用のキーセット
                stcIndex.SetIndex()

                '------------------------------
                'レコード検索
                '------------------------------
                lngMode = AmsDb.AmsDb.READMODE.READ_KEY_EQUAL

                'データベースよりデータの取得
                intRet = GfnDataSelect(objJvAms,
                                       "JV_WF_INFO",
                                       0,
                                       stcIndex.stcIndexInfo,
                                       AmsDb.AmsDb.COMPPARE.EQUAL,
                                       lngMode,
                                       strData)

                ' A non-zero result goes to the retry check and leaves the struct unchanged.
                If intRet = 0 Then
                    '-------------------------------
                    'データベースからの読込み成功
                    '-------------------------------
                    'レコードセット
                    .Initialize()
                    ' Parsed after Initialize, so earlier contents of a reused struct are cleared.
                    .SetData(strData)

                    ' A DataKubun of "0" returns False with the record still loaded.
                    If .head.DataKubun <> "0" Then
                        blnRet = True
                    End If
                Else
                    '-------------------------------
                    'データベースからの読込み失敗
                    '-------------------------------
                    '失敗した場合はリトライするか確認する
                    GfnSetRetryFlag(RfrmBase, intRet)
                End If
            Catch ex As Exception
                Throw ex
            Finally
                'インデックス検索用変数の終了処理
                'インデックス検索用準備の解放
                'オブジェクト廃棄
                stcIndex = Nothing

                ' Disposed on every path.
                objJvAms.Dispose()
                objJvAms = Nothing
            End Try

            '戻り値セット
            Return blnRet

        End With
    End Function

    ''' <summary>
    ''' レースデータ取得
    ''' </summary>
    ''' <param name="RstcRACE_ID">
    ''' レース情報
    ''' </param>
    ''' <param name="RstcJV_TC_INFO">
    ''' 戻りデータセット
    ''' </param>
    ''' <returns>
    ''' True：成功、False：失敗
    ''' </returns>
    ''' <remarks></remarks>
    Public Shared Function GfnSelectJV_TC_INFO(ByRef RstcRACE_ID As UmaJVData.JVLink_Stluct.RACE_ID,
                                               ByRef RstcJV_TC_INFO As UmaJVData.JVLink_Stluct.JV_TC_INFO,
                                               ByRef RfrmBase As frmUmaBase) As Boolean
        ' Reads JV_TC_INFO by the same six-part race id as GfnSelectJV_RA_RACE, but without its
        ' blank checks, so blank parts are trimmed and used as they are. It returns True only for
        ' a zero read result with DataKubun other than "0". SetData runs without a prior
        ' Initialize.
        With RstcJV_TC_INFO
            Dim objJvAms As New AMSDatabase.AMSDatabase(clsJvnDb)

            Dim blnRet As Boolean                                       '戻り値
            Dim intRet As Integer                                       '戻り値(Database Access)
            Dim blnFound As Boolean                                     'レコード発見
            Dim strData As String                                       '読み込みレコード
            Dim lngMode As Integer                                      '検索モード
            'インデックス検索用
            Dim stcIndex As New UmaJVData.JVData_IndexInf.JV_TC_INFO_INDEX_0

            Try
                '初期化
                blnRet = False

                '変数初期化
                strData = ""

                'インデックス検索
                stcIndex.Initialize()

                '開催年月日セット
                stcIndex.Year = RstcRACE_ID.Year.Trim().ToString()
                ' GsbSetMasterRaceInf passes stcJV_RA_RACE.id here, so the key comes from the race
                ' record just read rather than from the caller's original id.
                stcIndex.MonthDay = RstcRACE_ID.MonthDay.Trim().ToString()
                stcIndex.JyoCD = RstcRACE_ID.JyoCD.Trim().ToString()

                '開催回次目セット
                stcIndex.Kaiji = RstcRACE_ID.Kaiji.Trim().ToString()

                '開催回次目セット
                stcIndex.Nichiji = RstcRACE_ID.Nichiji.Trim().ToString()

                'レース番号セット
                stcIndex.RaceNum = RstcRACE_ID.RaceNum.Trim().ToString()

                'インデックス検索用のキーセット
                stcIndex.SetIndex()

                '------------------------------
                'レコード検索
                '------------------------------
                lngMode = AmsDb.AmsDb.READMODE.READ_KEY_EQUAL

                'データベースよりデータの取得
                intRet = GfnDataSelect(objJvAms,
                                       "JV_TC_INFO",
                                       0,
                                       stcIndex.stcIndexInfo,
                                       AmsDb.AmsDb.COMPPARE.EQUAL,
                                       lngMode,
                                       strData)

                ' A non-zero result goes to GfnSetRetryFlag; the caller then checks RetryFlag and
                ' may stop.
                If intRet = 0 Then
                    '-------------------------------
                    'データベースからの読込み成功
                    '-------------------------------
                    'レコードセット
                    .SetData(strData)

                    ' A DataKubun of "0" yields False, and GsbSetMasterRaceInf then keeps the
                    ' start time it already had.
                    If .head.DataKubun <> "0" Then
                        blnRet = True
                    End If
                Else
                    '-------------------------------
                    'データベースからの読込み失敗
                    '-------------------------------
                    '失敗した場合はリトライするか確認する
                    GfnSetRetryFlag(RfrmBase, intRet)
                End If
            Catch ex As Exception
                Throw ex
            Finally
                'インデックス検索用変数の終了処理
                'インデックス検索用準備の解放
                'オブジェクト廃棄
                stcIndex = Nothing

                ' Disposed on every path.
                objJvAms.Dispose()
                objJvAms = Nothing
            End Try

            '戻り値セット
            Return blnRet

        End With
    End Function

    ''' <summary>
    ''' グリッド初期設定
    ''' </summary>
    ''' <param name="RobjAMSGrid">
    ''' 対象のグリッドビューオブジェクト
    ''' </param>
    ''' <param name="VblnSelectKbn">
    ''' 選択区分
    ''' </param>
    ''' <remarks></remarks>
    Public Shared Sub GfnInitAMSGrid_Common(ByRef RobjAMSGrid As AMSControl.AMSGridView,
                                            ByVal VblnSelectKbn As Boolean)

        Dim intLp As Integer        'ループカウンタ

        Try
            With RobjAMSGrid
                .GridColor = Color.Gray
                ' With AutoGenerateColumns off, assigning a DataTable as DataSource adds no
                ' columns, so the grid shows only the columns it already has.
                .AutoGenerateColumns = False                            '列を自動生成しない
                'グリッド固有の設定処理
                If VblnSelectKbn = True Then
                    ' Selection keeps the system highlight color with white text, so a chosen row
                    ' stands out.
                    .DefaultCellStyle.SelectionBackColor = SystemColors.Highlight
                    .DefaultCellStyle.SelectionForeColor = Color.White
                Else
                    ' Header visual styles must be off for the gray row-header back color to be
                    ' drawn; with them on, the current theme draws the headers instead.
                    .EnableHeadersVisualStyles = False
                    .RowHeadersDefaultCellStyle.BackColor = Color.Gray
                    ' Selection colors equal the normal window colors, so selecting a cell causes
                    ' no visible change.
                    .DefaultCellStyle.SelectionBackColor = SystemColors.Window
                    .DefaultCellStyle.SelectionForeColor = SystemColors.ControlText
                End If

                '見出しセルのスタイルをセット
                For intLp = 0 To .Columns.Count - 1
                    ' Only columns present at this point are centred; columns added after this
                    ' call keep their own header alignment.
                    .Columns.Item(intLp).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                Next
            End With

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' マスタレース情報
    ''' </summary>
    ''' <remarks></remarks>
    Public Structure MASTER_RACE_INF
        ''' <summary>
        ''' Display-ready race summary filled by GsbSetMasterRaceInf. Most text fields hold
        ''' formatted strings. DataKubun, TokuNum and GradeCode are copied through unformatted.
        ''' </summary>
        Public DataKubun As String          'データ区分
        Public TokuNum As String            '特別競走番号
        ''' <summary>
        ''' Holds the formatted date with "/" between year, month and day; the day-of-meeting count
        ''' goes in Nichi.
        ''' </summary>
        Public Nichiji As String            '開催年月日
        Public JyoNm As String              '場名
        ''' <summary>
        ''' Formatted meeting number, e.g. " 3回" when VintKbn is 0 or "第3回" otherwise.
        ''' </summary>
        Public Kaiji As String              '開催回次[第N回]
        Public Nichi As String              '開催日次[N日目]
        Public Round As String              'レース番号
        Public HassoTime As String          '発走時刻
        Public Hondai As String             '競走名本題
        Public Fukudai As String            '競走名副題
        Public Kakko As String              '競走名カッコ内
        ''' <summary>
        ''' Set from the race record's Kubun only when it parses as a positive integer; otherwise it
        ''' stays 0 from Initialize.
        ''' </summary>
        Public Kubun As Integer             '重賞回次[第N回]
        ''' <summary>
        ''' Set from the race record's Nkai only when it parses as a positive integer; otherwise it
        ''' stays 0.
        ''' </summary>
        Public Nkai As Integer              '重賞回次[第N回]
        Public GradeCode As String          'グレードコード
        Public Grade As String              'グレード
        ''' <summary>
        ''' Gray when DataKubun is "9"; otherwise the color GfnGetGradeColor returns for the grade
        ''' code.
        ''' </summary>
        Public GradeColor As Color          'グレード文字色
        Public Shussou As String            '出走頭数
        Public Chakujun As String           '着順
        ''' <summary>
        ''' Blue, red and green for finishes 1 to 3, and black otherwise.
        ''' </summary>
        Public ChakujunColor As Color       '着順文字色
        Public Jyoken As String             '競走条件

        ''' <summary>
        ''' Sets the defaults that GsbSetMasterRaceInf relies on: any field it leaves untouched
        ''' keeps the value set here. For example, Shussou stays eight spaces when the runner count
        ''' is not positive.
        ''' </summary>
        Public Sub Initialize()
            DataKubun = ""
            ' Defaults to "0000" rather than blank; it is replaced only after a successful race
            ' read.
            TokuNum = "0000"
            ' Ten spaces match the width of the formatted date: four year characters, "/", two
            ' month characters, "/", two day characters.
            Nichiji = Space(10)
            JyoNm = ""
            Kaiji = Space(6)
            Nichi = Space(6)
            Round = ""
            HassoTime = ""
            Hondai = ""
            Fukudai = ""
            Kakko = ""
            Kubun = 0
            Nkai = 0
            GradeCode = ""
            ' Six spaces match the six-byte Shift_JIS width that Grade is padded to when VintKbn
            ' is not 0.
            Grade = Space(6)
            GradeColor = Color.Black
            ' Eight spaces match the longer runner-count form: "出走16頭" is two two-byte kanji, two
            ' one-byte digits and one two-byte kanji, 8 bytes in Shift_JIS.
            Shussou = Space(8)
            Chakujun = ""
            ChakujunColor = Color.Black
            Jyoken = ""
        End Sub
    End Structure

    ''' <summary>
    ''' 着回数情報
    ''' </summary>
    ''' <remarks></remarks>
    Public Structure CHAKUKAI_INFO
        '着回数[N着]
        Public Chakukaisu() As String
    End Structure

    ''' <summary>
    ''' マスタレース情報初期化
    ''' </summary>
    ''' <param name="VintKbn">
    ''' 区分
    ''' </param>
    ''' <param name="RstcRACE_ID">
    ''' レース情報
    ''' </param>
    ''' <param name="RstcMASTER_RACE_INF">
    ''' RACE情報
    ''' </param>
    ''' <param name="VstrGradeCD">
    ''' グレードコード
    ''' </param>
    ''' <param name="VstrHondai">
    ''' 本題
    ''' </param>
    ''' <param name="VstrShussou">
    ''' 出走頭数
    ''' </param>
    ''' <param name="VstrChakujun">
    ''' 着順
    ''' </param>
    ''' <param name="VstrIJyoCD">
    ''' 異常区分コード
    ''' </param>
    ''' <param name="RfrmBase">
    ''' 基底フォーム
    ''' </param>
    ''' <remarks></remarks>
    Public Shared Sub GsbSetMasterRaceInf(ByVal VintKbn As Integer,
                                          ByRef RstcRACE_ID As UmaJVData.JVLink_Stluct.RACE_ID,
                                          ByRef RstcMASTER_RACE_INF As MASTER_RACE_INF,
                                          ByVal VstrGradeCD As String,
                                          ByVal VstrHondai As String,
                                          ByVal VstrShussou As String,
                                          ByVal VstrChakujun As String,
                                          ByVal VstrIJyoCD As String,
                                          ByRef RfrmBase As frmUmaBase)

        ' Reused as the parse target for every numeric field below. Each TryParse overwrites it,
        ' so no value carries over from one section to the next.
        Dim intNum As Integer
        ' The race record is the source for most fields. If the read fails it is filled with
        ' blanks, so the reads below still find strings.
        Dim stcJV_RA_RACE As New UmaJVData.JVLink_Stluct.JV_RA_RACE
        ' Optional start-time change record, read only in the cases tested further down.
        Dim stcJV_TC_INFO As New UmaJVData.JVLink_Stluct.JV_TC_INFO
        Dim stcID As New UmaJVData.JVLink_Stluct.RACE_ID            '取得開始キー

        ' Builds MASTER_RACE_INF for the race in RstcRACE_ID. The race record supplies data kind,
        ' special race number, title parts, start time and conditions. The caller's grade code is
        ' used unless blank, and the caller's Hondai only when the race read fails. The runner
        ' count, finish and abnormality code come from the caller alone. VintKbn 0 gives compact
        ' fixed-width text; any other value gives longer labels.
        Try
            '本題を情報本題にするため一時エリア
            Dim strHondai As String = VstrHondai

            ' Fields are written straight into the caller's struct, so an early exit on RetryFlag
            ' leaves it partly filled, with Initialize defaults in the rest.
            With RstcMASTER_RACE_INF
                '変数の初期化
                Call RstcMASTER_RACE_INF.Initialize()

                'レース一覧取得
                stcID = RstcRACE_ID
                ' After a successful read, DataKubun and TokuNum come from the record, and
                ' VstrHondai is always replaced by the record's Hondai. The caller's Hondai
                ' therefore survives only when the read fails.
                If GfnSelectJV_RA_RACE(stcID, stcJV_RA_RACE, RfrmBase) = True Then
                    'データ区分
                    .DataKubun = stcJV_RA_RACE.head.DataKubun
                    '特別競走番号
                    .TokuNum = stcJV_RA_RACE.RaceInfo.TokuNum.Trim().ToString()

                    ' The caller's grade code takes priority; the record's GradeCD is used only
                    ' when the caller passed a blank one.
                    If VstrGradeCD.Trim().ToString() = "" Then
                        VstrGradeCD = stcJV_RA_RACE.GradeCD.Trim().ToString()
                    End If

                    '本題
                    VstrHondai = stcJV_RA_RACE.RaceInfo.Hondai.Trim().ToString()

                Else
                    ' On a failed read the race struct is reset and parsed from a 1272-space
                    ' string. Every field read below then yields blanks instead of failing, and
                    ' later sections fall back to their empty or default values.
                    stcJV_RA_RACE.Initialize()
                    Call stcJV_RA_RACE.SetData(Space(1272))
                    ' A pending retry stops here. Without one, the method continues with blank
                    ' race data and the caller's values.
                    If RfrmBase.RetryFlag = True Then
                        Exit Try
                    End If
                End If

                '開催日程
                If RstcRACE_ID.Year.Trim().ToString() <> "0000" AndAlso RstcRACE_ID.MonthDay.Trim() <> "" Then
                    'マスタ出馬表では開催日を表示するため、出馬表と形式を変える
                    .Nichiji = RstcRACE_ID.Year.Trim().ToString() + "/" + RstcRACE_ID.MonthDay.Trim().Substring(0, 2) + "/" + RstcRACE_ID.MonthDay.Trim().Substring(2, 2)
                End If

                '場名
                .JyoNm = UmaJVData.JVData_CodeInf.GfnGetWithoutJyoName_Keibajo(RstcRACE_ID.JyoCD)

                '開催回次
                If Integer.TryParse(RstcRACE_ID.Kaiji, intNum) AndAlso intNum > 0 Then
                    ' VintKbn 0 right-aligns the number in two characters: Kaiji "3" gives " 3回",
                    ' other modes give "第3回". A Kaiji that is not a positive integer sets an empty
                    ' string, replacing the six spaces from Initialize.
                    If VintKbn = 0 Then
                        .Kaiji = String.Format("{0, 2}", intNum) & "回"
                    Else
                        .Kaiji = "第" & intNum.ToString() & "回"
                    End If
                Else
                    .Kaiji = ""
                End If

                '開催日次
                If Integer.TryParse(RstcRACE_ID.Nichiji, intNum) AndAlso intNum > 0 Then
                    ' Nichiji "5" gives " 5日" when VintKbn is 0 and "5日目" otherwise; a
                    ' non-positive or non-numeric value gives an empty string.
                    If VintKbn = 0 Then
                        .Nichi = String.Format("{0, 2}", intNum) & "日"
                    Else
                        .Nichi = intNum.ToString() & "日目"
                    End If
                Else
                    .Nichi = ""
                End If

                'レース番号
                If Integer.TryParse(RstcRACE_ID.RaceNum, intNum) AndAlso intNum > 0 Then
                    ' VintKbn 0 passes the two-character padded number, e.g. " 9", through
                    ' GfnCnvRaceNum before appending "R"; other modes give plain "9R". A RaceNum
                    ' that is not a positive integer gives an empty string.
                    If VintKbn = 0 Then
                        .Round = GfnCnvRaceNum(String.Format("{0, 2}", intNum)) & "R"
                    Else
                        .Round = intNum.ToString() & "R"
                    End If
                Else
                    .Round = ""
                End If

                '発走時刻
                If stcJV_RA_RACE.HassoTime.Trim().ToString() <> "0000" _
                    AndAlso stcJV_RA_RACE.HassoTime.Trim() <> "" Then
                    ' A four-digit HassoTime such as "1535" becomes "15:35"; "0000" and blank
                    ' leave HassoTime empty.
                    .HassoTime = stcJV_RA_RACE.HassoTime.Trim().Substring(0, 2) & ":" &
                        stcJV_RA_RACE.HassoTime.Trim().Substring(2, 2)
                End If

                ' The time-change record is read when DataKubun is "1", "2" or "9", or when no
                ' start time was set above. It is looked up by the race record's own id.
                If stcJV_RA_RACE.head.DataKubun = "1" OrElse stcJV_RA_RACE.head.DataKubun = "2" _
                    OrElse stcJV_RA_RACE.head.DataKubun = "9" OrElse .HassoTime = "" Then
                    If GfnSelectJV_TC_INFO(stcJV_RA_RACE.id, stcJV_TC_INFO, RfrmBase) = True Then
                        ' Ji and Fun joined as "0000" mean no changed time is recorded. Otherwise
                        ' they replace the start time, e.g. Ji "16" and Fun "05" give "16:05".
                        If stcJV_TC_INFO.TCInfoAfter.Ji & stcJV_TC_INFO.TCInfoAfter.Fun <> "0000" Then
                            .HassoTime = stcJV_TC_INFO.TCInfoAfter.Ji & ":" & stcJV_TC_INFO.TCInfoAfter.Fun
                        End If
                    Else
                        ' A failed time-change read with a pending retry stops the method. Without
                        ' a retry, the start time from the race record is kept.
                        If RfrmBase.RetryFlag = True Then
                            Exit Try
                        End If
                    End If
                End If

                '競走名本題
                .Hondai = VstrHondai.Trim().ToString()

                '競走名副題
                .Fukudai = stcJV_RA_RACE.RaceInfo.Fukudai.Trim().ToString()

                '競走名カッコ内
                .Kakko = stcJV_RA_RACE.RaceInfo.Kakko.Trim().ToString()

                ' Zero, negative or non-numeric values leave Kubun at 0 from Initialize.
                If Integer.TryParse(stcJV_RA_RACE.RaceInfo.Kubun, intNum) Then
                    If intNum > 0 Then
                        .Kubun = intNum
                    End If
                End If

                ' Zero, negative or non-numeric values leave Nkai at 0 from Initialize.
                If Integer.TryParse(stcJV_RA_RACE.RaceInfo.Nkai, intNum) Then
                    If intNum > 0 Then
                        .Nkai = intNum
                    End If
                End If

                'グレード
                .Grade = GfnChkJapanGrade(RstcRACE_ID.Year,
                                          .TokuNum,
                                          VstrGradeCD,
                                          .Hondai)
                ' When VintKbn is not 0, Grade is padded with half-width spaces to six Shift_JIS
                ' bytes: a 2-byte grade gets four spaces, a 4-byte grade two. A grade already over
                ' six bytes makes the count negative, and New String then throws.
                If VintKbn <> 0 Then
                    .Grade = .Grade & New String(" "c, 6 - System.Text.Encoding.GetEncoding("Shift_JIS").GetByteCount(.Grade))
                End If

                ' Data kind "9" always shows the grade in gray, whatever the grade code.
                If .DataKubun = "9" Then
                    .GradeColor = Color.Gray
                Else
                    .GradeColor = GfnGetGradeColor(VstrGradeCD, False)
                End If
                ' Stores the grade code actually used, which is the record's own code when the
                ' caller passed a blank one.
                .GradeCode = VstrGradeCD

                '出走頭数
                If Integer.TryParse(VstrShussou, intNum) Then
                    ' A positive count of 16 gives "16頭" when VintKbn is 0 and "出走16頭" otherwise
                    ' (" 9" for single digits). Zero or non-numeric leaves the eight spaces from
                    ' Initialize.
                    If intNum > 0 Then
                        If VintKbn = 0 Then
                            .Shussou = intNum.ToString() & "頭"
                        Else
                            .Shussou = "出走" & String.Format("{0, 2}", intNum) & "頭"
                        End If
                    End If
                End If

                '着順
                If Integer.TryParse(VstrChakujun, intNum) AndAlso intNum > 0 AndAlso intNum < 99 Then
                    ' Finishes from 1 to 98 are shown with a two-character number. Abnormality
                    ' code "7" gets "降" instead of "着", so finish 3 with code "7" gives " 3降".
                    If VstrIJyoCD.Trim().ToString() = "7" Then
                        .Chakujun = String.Format("{0, 2}", intNum) & "降"
                    Else
                        .Chakujun = String.Format("{0, 2}", intNum) & "着"
                    End If
                    ' Finishes 1 to 3 get their own colors, while 4 and above keep black from
                    ' Initialize.
                    Select Case intNum
                        Case 1
                            '1着は青色
                            .ChakujunColor = Color.Blue
                        Case 2
                            '2着は赤色
                            .ChakujunColor = Color.Red
                        Case 3
                            '3着は緑色
                            .ChakujunColor = Color.Green
                    End Select
                Else
                    ' A blank, zero, non-numeric or 99-and-above finish shows the short name for
                    ' the abnormality code instead. GfnSetDataJyushoShori passes blank for both
                    ' values, so it always reaches this branch.
                    .Chakujun = UmaJVData.JVData_CodeInf.GfnGetRyaku2Name_IJyo(VstrIJyoCD.Trim().ToString())
                End If

                '競走条件
                '出走馬番データでは競走条件を表示するため、競走条件を取得する
                ' レース一覧で競走条件が平地以外の場合も競走条件を表示する（2020/01/12）
                If stcJV_RA_RACE.head.DataKubun.Trim().ToString() <> "" Then
                    ' Conditions are looked up only when the race record has a non-blank
                    ' DataKubun. After a failed race read the blank record skips this, leaving
                    ' Jyoken empty.
                    .Jyoken = GfnGetKyosoJoken(stcJV_RA_RACE.head.DataKubun,
                                               stcJV_RA_RACE.JyokenInfo.SyubetuCD,
                                               stcJV_RA_RACE.JyokenInfo.JyokenCD,
                                               stcJV_RA_RACE.JyokenInfo.KigoCD,
                                               stcJV_RA_RACE.JyokenInfo.JyuryoCD,
                                               stcJV_RA_RACE.JyokenName,
                                               stcJV_RA_RACE.id.Year,
                                               stcJV_RA_RACE.id.MonthDay)
                End If

            End With
        Catch ex As Exception
            Throw ex
        Finally
            ' Clears the local structs on every exit path, including the early returns on
            ' RetryFlag.
            stcID = Nothing
            stcJV_RA_RACE = Nothing
            stcJV_TC_INFO = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' 着回数グリッドの初期設定
    ''' </summary>
    ''' <param name="RobjAMSGrid">
    ''' 対象のグリッドビューオブジェクト
    ''' </param>
    ''' <param name="RdtData">
    ''' 対象データテーブル
    ''' </param>
    ''' <remarks></remarks>
    Public Shared Sub GsbInitAMSGrid_Chakukai(ByRef RobjAMSGrid As AMSControl.AMSGridView,
                                              ByRef RdtData As DataTable)
        ' Prepares a grid and its DataTable for placing counts. It applies the common styling with
        ' selection hidden, then adds one title column and six count columns before binding.
        ' Columns.Add throws DuplicateNameException for a name already present, so this runs once
        ' per DataTable.
        Try
            '共通項目
            Call GfnInitAMSGrid_Common(RobjAMSGrid:=RobjAMSGrid, VblnSelectKbn:=False)

            '着回数グリッド
            'データテーブルのカラム設定
            Call RdtData.Columns.Add("CHAKUKAI_TITLE", GetType(String))
            ' The six count columns take the first six entries of a CHAKUKAI_INFO in order;
            ' GsbSetAMSGrid_Chakukai writes them by these exact names.
            Call RdtData.Columns.Add("CHAKUKAI_1ST", GetType(String))
            Call RdtData.Columns.Add("CHAKUKAI_2ND", GetType(String))
            Call RdtData.Columns.Add("CHAKUKAI_3RD", GetType(String))
            Call RdtData.Columns.Add("CHAKUKAI_4TH", GetType(String))
            Call RdtData.Columns.Add("CHAKUKAI_5TH", GetType(String))
            Call RdtData.Columns.Add("CHAKUKAI_ETC", GetType(String))
            'データソースの設定
            RobjAMSGrid.DataSource = RdtData

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' 勝率グリッドの初期設定
    ''' </summary>
    ''' <param name="RobjAMSGrid">
    ''' 対象のグリッドビューオブジェクト
    ''' </param>
    ''' <param name="RdtData">
    ''' 対象データテーブル
    ''' </param>
    ''' <remarks></remarks>
    Public Shared Sub GsbInitAMSGrid_Shoritsu(ByRef RobjAMSGrid As AMSControl.AMSGridView,
                                              ByRef RdtData As DataTable)
        ' Prepares a grid and DataTable for three percentage columns, filled later by
        ' GsbSetAMSGrid_Shoritsu. As with the count grid, a second call on the same DataTable
        ' throws on the duplicate column names.
        Try
            '共通項目
            Call GfnInitAMSGrid_Common(RobjAMSGrid:=RobjAMSGrid, VblnSelectKbn:=False)

            '勝率グリッド
            'データテーブルのカラム設定
            Call RdtData.Columns.Add("SHORITSU_TAN", GetType(String))
            ' The three columns receive the cumulative rates for the first, first two and first
            ' three placings.
            Call RdtData.Columns.Add("SHORITSU_REN", GetType(String))
            Call RdtData.Columns.Add("SHORITSU_FUKU", GetType(String))
            'データソースの設定
            RobjAMSGrid.DataSource = RdtData

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' 競走馬の着回数情報をセットする
    ''' </summary>
    ''' <param name="RstcSEI_RUIKEI_INFO">
    ''' 戻り値セット(JV_UM_UMA)
    ''' </param>
    ''' <param name="RstcCHAKUKAI_INFO">
    ''' 戻り値セット(着回数情報)
    ''' </param>
    ''' <remarks></remarks>
    Public Shared Sub GsbSetCHAKUKAI_INFO(ByRef RstcSEI_RUIKEI_INFO As UmaJVData.JVLink_Stluct.SEI_RUIKEI_INFO,
                                          ByRef RstcCHAKUKAI_INFO() As CHAKUKAI_INFO)
        ' Copies one placing-count array into element 0 of RstcCHAKUKAI_INFO, replacing that
        ' element's Chakukaisu with a new array of the same length. The target array must already
        ' contain element 0, since it is not resized here.
        Dim intCount As Integer
        Dim intLp As Integer

        Try
            ' An empty source gives -1 here, which ReDim turns into an empty array, and the loop
            ' does not run.
            intCount = RstcSEI_RUIKEI_INFO.ChakuKaisu.Count - 1

            ReDim RstcCHAKUKAI_INFO(0).Chakukaisu(0 To intCount)
            For intLp = 0 To intCount
                RstcCHAKUKAI_INFO(0).Chakukaisu(intLp) = RstcSEI_RUIKEI_INFO.ChakuKaisu(intLp)
            Next

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' 騎手・調教師・馬主・生産者の着回数情報をセットする
    ''' </summary>
    ''' <param name="RstcCHAKUKAISU6_INFO">
    ''' 戻り値セット
    ''' (JV_KS_KISYU,JV_CH_CHOKYOSHI,JV_BN_BANUSI,JV_BR_BREEDER)
    ''' </param>
    ''' <param name="RstcCHAKUKAI_INFO">
    ''' 戻り値セット(着回数情報)
    ''' </param>
    ''' <remarks></remarks>
    Public Shared Sub GsbSetCHAKUKAI_INFO(ByRef RstcCHAKUKAISU6_INFO() As UmaJVData.JVLink_Stluct.CHAKUKAISU6_INFO,
                                          ByRef RstcCHAKUKAI_INFO() As CHAKUKAI_INFO)
        ' Copies an array of count records. The target array is resized to the source length,
        ' discarding its old contents, and each element gets its own new array of counts.
        Dim intCount As Integer
        Dim intLp1 As Integer
        Dim intLp2 As Integer

        Try
            intCount = RstcCHAKUKAISU6_INFO.Count - 1

            ' ReDim without Preserve replaces the caller's array, because it is passed ByRef; any
            ' entries it held before are lost.
            ReDim RstcCHAKUKAI_INFO(0 To intCount)
            For intLp1 = 0 To intCount
                ' intCount is reused for the inner bound. The outer For captured its end value
                ' when it started, so reassigning the variable here does not change how many outer
                ' passes run.
                intCount = RstcCHAKUKAISU6_INFO(intLp1).Chakukaisu.Count - 1
                ReDim RstcCHAKUKAI_INFO(intLp1).Chakukaisu(0 To intCount)
                For intLp2 = 0 To intCount
                    RstcCHAKUKAI_INFO(intLp1).Chakukaisu(intLp2) = RstcCHAKUKAISU6_INFO(intLp1).Chakukaisu(intLp2)
                Next
            Next

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' 着回数グリッドにデータセットする
    ''' </summary>
    ''' <param name="RstcCHAKUKAI_INFO">
    ''' データ情報(着回数情報)
    ''' </param>
    ''' <param name="RobjAMSGrid">
    ''' 対象のグリッドビューオブジェクト
    ''' </param>
    ''' <param name="RstrTitle">
    ''' タイトル(配列)
    ''' </param>
    ''' <param name="RdtData">
    ''' 対象データテーブル
    ''' </param>
    ''' <remarks></remarks>
    Public Shared Sub GsbSetAMSGrid_Chakukai(ByRef RstcCHAKUKAI_INFO() As CHAKUKAI_INFO,
                                             ByRef RobjAMSGrid As AMSControl.AMSGridView,
                                             ByRef RstrTitle() As String,
                                             ByRef RdtData As DataTable)

        ' Fills the placing-count DataTable with one row per CHAKUKAI_INFO entry, titled from
        ' RstrTitle at the same index. It must follow GsbInitAMSGrid_Chakukai, which adds the
        ' columns written here. The grid is disabled during the fill and re-enabled in Finally
        ' even if an exception is thrown.
        Dim intLpDataRow As Integer         '対象データ行
        Dim intLpData1 As Integer           '対象データカラム(1)
        Dim intLpData2 As Integer           '対象データカラム(2)
        Dim intRow As Integer               '対象データテーブル行
        Dim lngDataNum As Long              '数値チェック用(long)

        Try
            'グリッドソースデータクリア
            Call RdtData.Rows.Clear()

            '操作不可
            RobjAMSGrid.Enabled = False

            ' Each count is normalized through Long: "0012" becomes "12", and non-numeric or blank
            ' text becomes "0".
            For intLpDataRow = 0 To RstcCHAKUKAI_INFO.Count - 1
                For intLpData2 = 0 To RstcCHAKUKAI_INFO(intLpDataRow).Chakukaisu.Count - 1
                    '数値に変換して、0文字目を取り除く（前ゼロを表示させない）
                    If Long.TryParse(RstcCHAKUKAI_INFO(intLpDataRow).Chakukaisu(intLpData2), lngDataNum) = False Then
                        lngDataNum = 0
                    End If
                    ' The normalized text is written back into the caller's array, so after this
                    ' call its counts hold plain digits.
                    RstcCHAKUKAI_INFO(intLpDataRow).Chakukaisu(intLpData2) = lngDataNum.ToString()
                Next

                ' Adding with no values appends a row of defaults; its index is the new row count
                ' minus one.
                RdtData.Rows.Add()
                '行数カウントアップ
                intRow = RdtData.Rows.Count - 1
                '画面に表示する情報をセット
                RdtData.Rows(intRow).Item("CHAKUKAI_TITLE") = RstrTitle(intLpDataRow)
                ' Indices 0 to 5 must exist in every entry. An entry with fewer than six counts
                ' raises IndexOutOfRangeException, and counts past the sixth are not shown.
                ' RstrTitle needs an element for each entry.
                RdtData.Rows(intRow).Item("CHAKUKAI_1ST") = RstcCHAKUKAI_INFO(intLpDataRow).Chakukaisu(0)
                RdtData.Rows(intRow).Item("CHAKUKAI_2ND") = RstcCHAKUKAI_INFO(intLpDataRow).Chakukaisu(1)
                RdtData.Rows(intRow).Item("CHAKUKAI_3RD") = RstcCHAKUKAI_INFO(intLpDataRow).Chakukaisu(2)
                RdtData.Rows(intRow).Item("CHAKUKAI_4TH") = RstcCHAKUKAI_INFO(intLpDataRow).Chakukaisu(3)
                RdtData.Rows(intRow).Item("CHAKUKAI_5TH") = RstcCHAKUKAI_INFO(intLpDataRow).Chakukaisu(4)
                RdtData.Rows(intRow).Item("CHAKUKAI_ETC") = RstcCHAKUKAI_INFO(intLpDataRow).Chakukaisu(5)
            Next

        Catch ex As Exception
            Throw ex
        Finally
            '操作可
            RobjAMSGrid.Enabled = True
        End Try

    End Sub

    ''' <summary>
    ''' 勝率グリッドにデータセットする
    ''' </summary>
    ''' <param name="RstcCHAKUKAI_INFO">
    ''' データ情報(着回数情報)
    ''' </param>
    ''' <param name="RobjAMSGrid">
    ''' 対象のグリッドビューオブジェクト
    ''' </param>
    ''' <param name="RdtData">
    ''' 対象データテーブル
    ''' </param>
    ''' <remarks></remarks>
    Public Shared Sub GsbSetAMSGrid_Shoritsu(ByRef RstcCHAKUKAI_INFO() As CHAKUKAI_INFO,
                                             ByRef RobjAMSGrid As AMSControl.AMSGridView,
                                             ByRef RdtData As DataTable)

        ' Fills the rate DataTable with one row per entry. Each row holds the share of all
        ' placings taken by first, by first or second, and by first to third, as percentages with
        ' two decimals. It must follow GsbInitAMSGrid_Shoritsu. The grid is disabled while filling
        ' and re-enabled in Finally.
        Dim intLpDataRow As Integer         '対象データ行
        Dim intLpData1 As Integer           '対象データカラム(1)
        Dim intLpData2 As Integer           '対象データカラム(2)
        Dim lngDataNum As Long              '数値チェック用(long)
        Dim intRow As Integer               '対象データテーブル行
        Dim lngTotal As Long                '勝率計算用(合計)
        Dim lngSubTotal As Long             '勝率計算用(部分計)
        Dim strTan As String                '単勝率
        Dim strRen As String                '連対率
        Dim strFuku As String               '(賞金)複勝率
        Dim vstrShoritsu(2) As String       '戻り値セット

        Try
            'グリッドソースデータクリア
            Call RdtData.Rows.Clear()

            '操作不可
            RobjAMSGrid.Enabled = False

            ' lngTotal restarts at zero for each entry, so every row's rates use only that entry's
            ' counts.
            For intLpDataRow = 0 To RstcCHAKUKAI_INFO.Count - 1
                lngTotal = 0
                ' Counts are normalized to digits, as in the count grid, and summed. Non-numeric
                ' text counts as 0.
                For intLpData2 = 0 To RstcCHAKUKAI_INFO(intLpDataRow).Chakukaisu.Count - 1
                    '数値に変換して、0文字目を取り除く（前ゼロを表示させない）
                    If Long.TryParse(RstcCHAKUKAI_INFO(intLpDataRow).Chakukaisu(intLpData2), lngDataNum) = False Then
                        lngDataNum = 0
                    End If
                    RstcCHAKUKAI_INFO(intLpDataRow).Chakukaisu(intLpData2) = lngDataNum.ToString()
                    '合計の着回数を求める
                    lngTotal = lngTotal + lngDataNum
                Next

                ' Guards the division: / on Long values yields Double in VB, and a zero total
                ' would give NaN text rather than an exception.
                If lngTotal > 0 Then
                    '勝率の計算
                    lngSubTotal = 0
                    ' Cumulative rates: counts 2, 1, 1, 0, 0, 6 give a total of 10 and rates
                    ' "20.00", "30.00" and "40.00". At least three counts must exist once the
                    ' total is positive.
                    For intLpData2 = 0 To 2
                        ' The element is a string added to a Long by implicit conversion; this
                        ' works because it was just normalized to digits.
                        lngSubTotal = lngSubTotal + RstcCHAKUKAI_INFO(intLpDataRow).Chakukaisu(intLpData2)
                        ' The format rounds to two decimals, so 1 of 3 shows as "33.33".
                        vstrShoritsu(intLpData2) = Format((lngSubTotal / lngTotal * 100), "#0.00")
                    Next
                Else
                    ' An entry with no placings at all shows a dash placeholder in each column
                    ' instead of a rate.
                    vstrShoritsu(0) = "－　"
                    vstrShoritsu(1) = "－　"
                    vstrShoritsu(2) = "－　"
                End If


                ' Rows are appended in entry order, so row n of the rate grid lines up with row n
                ' of the count grid filled from the same array.
                RdtData.Rows.Add()
                '行数カウントアップ
                intRow = RdtData.Rows.Count - 1
                '画面に表示する情報をセット
                RdtData.Rows(intRow).Item("SHORITSU_TAN") = vstrShoritsu(0)
                RdtData.Rows(intRow).Item("SHORITSU_REN") = vstrShoritsu(1)
                RdtData.Rows(intRow).Item("SHORITSU_FUKU") = vstrShoritsu(2)
            Next

        Catch ex As Exception
            Throw ex
        Finally
            '操作可
            RobjAMSGrid.Enabled = True
        End Try

    End Sub


    ''' <summary>
    ''' 表示用レース名の設定
    ''' </summary>
    ''' <param name="RstrRaceNm">
    ''' レース名
    ''' </param>
    ''' <param name="RstrJokenNm">
    ''' 条件名
    ''' </param>
    ''' <param name="RstrDispRaceNm">
    ''' 表示用レース名
    ''' </param>
    ''' <remarks></remarks>
    Public Shared Sub GsbSetDispRaceName(ByRef RstrRaceNm As String,
                                         ByRef RstrJokenNm As String,
                                         ByRef RstrDispRaceNm As String)
        ' Sets the display name to RstrRaceNm. When that is empty, the condition name RstrJokenNm
        ' is used and is also written back into RstrRaceNm, since both are ByRef.
        Try
            '表示用レース名の設定
            RstrDispRaceNm = RstrRaceNm

            ' The VB string comparison treats Nothing as equal to "", so Nothing also falls back.
            ' A name of only spaces does not fall back.
            If RstrRaceNm = "" Then
                RstrRaceNm = RstrJokenNm
                RstrDispRaceNm = RstrJokenNm
            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' 最近重賞データを取得する
    ''' </summary>
    ''' <param name="RstcSAIKIN_JYUSYO_INFO">
    ''' JV_TK_TOKU_RACE
    ''' </param>
    ''' <param name="RstcMASTER_RACE_INF">
    ''' RACE情報
    ''' </param>
    ''' <param name="RstrDataKubun">
    ''' データ区分
    ''' </param>
    ''' <param name="RstrRaceJoho">
    ''' レース情報
    ''' </param>
    ''' <param name="RstrRaceName">
    ''' レース名
    ''' </param>
    ''' <param name="RstrToolTip">
    ''' ツールチップセット
    ''' </param>
    ''' <param name="RblnRetryFlag">
    ''' リトライフラグ
    ''' </param>
    ''' <param name="RfrmBase">
    ''' 基底フォーム
    ''' </param>
    ''' <returns>
    ''' True：データあり、False:データなし
    ''' </returns>
    ''' <remarks></remarks>
    Public Shared Function GfnSetDataJyushoShori(ByRef RstcSAIKIN_JYUSYO_INFO As UmaJVData.JVLink_Stluct.SAIKIN_JYUSYO_INFO,
                                                 ByRef RstcMASTER_RACE_INF As clsMasterCom.MASTER_RACE_INF,
                                                 ByRef RstrDataKubun As String,
                                                 ByRef RstrRaceJoho As String,
                                                 ByRef RstrRaceName As String,
                                                 ByRef RstrToolTip As String,
                                                 ByRef RblnRetryFlag As Boolean,
                                                 ByRef RfrmBase As frmUmaBase) As Boolean

        ' Builds the race name, summary line and tooltip for the race in RstcSAIKIN_JYUSYO_INFO.
        ' If GsbSetRaceName yields blank and the race has no conditions text, the entry's own
        ' Hondai becomes the name. It returns True only when the entry has a Year other than
        ' "0000" and no retry was signalled.
        Dim blnRet As Boolean           '戻り値

        Try
            '初期化
            blnRet = False

            Dim intIndex As Integer = 0
            Dim strDispRaceNm As String = ""                                                               '表示用レース名

            ' All output strings are cleared first, so a False return always leaves them empty.
            RstrDataKubun = ""
            RstrRaceJoho = ""
            RstrToolTip = ""
            RstrRaceName = ""

            ' Year "0000" marks an empty entry and skips all processing. A blank Year is not
            ' "0000" and still goes on to the race lookup.
            If RstcSAIKIN_JYUSYO_INFO.SaikinJyusyoid.Year.Trim().ToString() <> "0000" Then
                '変数の初期化
                Call RstcMASTER_RACE_INF.Initialize()

                'レース取得
                Call GsbSetMasterRaceInf(1,
                                         RstcRACE_ID:=RstcSAIKIN_JYUSYO_INFO.SaikinJyusyoid,
                                         RstcMASTER_RACE_INF:=RstcMASTER_RACE_INF,
                                         VstrGradeCD:=RstcSAIKIN_JYUSYO_INFO.GradeCD,
                                         VstrHondai:=RstcSAIKIN_JYUSYO_INFO.Hondai,
                                         VstrShussou:=RstcSAIKIN_JYUSYO_INFO.SyussoTosu,
                                         VstrChakujun:="",
                                         VstrIJyoCD:="",
                                         RfrmBase:=RfrmBase)

                ' GsbSetMasterRaceInf may have stopped early on a failed read; with a retry
                ' pending, the partly filled race info is not used.
                If RfrmBase.RetryFlag = True Then
                    'エラー処理(メッセージボックス表示)　が失敗した場合は処理を中止する
                    blnRet = False
                    Exit Try
                End If

                'セット
                RstrDataKubun = RstcMASTER_RACE_INF.DataKubun

                'レース名
                RstrRaceName = GsbSetRaceName(RstcMASTER_RACE_INF.Hondai,
                                              RstcMASTER_RACE_INF.Fukudai,
                                              RstcMASTER_RACE_INF.Kakko,
                                              RstcMASTER_RACE_INF.Kubun,
                                              RstcMASTER_RACE_INF.Nkai)

                '前走がオープンとか未勝利戦の場合は条件名（RaceJoho.Hondai）をレース名に設定
                If RstrRaceName = "" And RstcMASTER_RACE_INF.Jyoken = "" Then RstrRaceName = RstcSAIKIN_JYUSYO_INFO.Hondai

                '表示用レース名設定
                Call GsbSetDispRaceName(RstrRaceNm:=RstrRaceName,
                                        RstrJokenNm:=RstcMASTER_RACE_INF.Jyoken,
                                        RstrDispRaceNm:=strDispRaceNm)


                ' レース情報
                Call GsbSetRaceInf(RstcMASTER_RACE_INF:=RstcMASTER_RACE_INF,
                                   RstrRaceName:=strDispRaceNm,
                                   RstrRaceJoho:=RstrRaceJoho,
                                   RstrToolTip:=RstrToolTip)

                ' Reached only after the race info, name and summary line have all been set.
                blnRet = True
            End If

        Catch ex As Exception
            Throw ex
        End Try

        ' Returned outside the Try, so the early exits on "0000" and on RetryFlag both reach this
        ' line with False.
        Return blnRet
    End Function

    ''' <summary>
    ''' レース情報の設定
    ''' </summary>
    ''' <param name="RstcMASTER_RACE_INF">
    ''' マスタ用レース情報
    ''' </param>
    ''' <param name="RstrRaceName">
    ''' レース名
    ''' </param>
    ''' <param name="RstrRaceJoho">
    ''' レース情報
    ''' </param>
    ''' <param name="RstrToolTip">
    ''' ツールヒント
    ''' </param>
    ''' <remarks></remarks>
    Public Shared Sub GsbSetRaceInf(ByRef RstcMASTER_RACE_INF As clsMasterCom.MASTER_RACE_INF,
                                    ByRef RstrRaceName As String,
                                    ByRef RstrRaceJoho As String,
                                    ByRef RstrToolTip As String)
        ' Joins Round, Kaiji, JyoNm, Nichi and the race name with single spaces, e.g. "11R 第3回
        ' <place> 5日目 <name>". Empty parts still leave their separating spaces.
        Try
            ' The tooltip stays empty unless the line is shortened below, so callers can show a
            ' tooltip only when text was cut.
            RstrRaceJoho = ""
            RstrToolTip = ""
            'レース情報の設定
            RstrRaceJoho = RstcMASTER_RACE_INF.Round & " " &
                            RstcMASTER_RACE_INF.Kaiji & " " &
                            RstcMASTER_RACE_INF.JyoNm & " " &
                            RstcMASTER_RACE_INF.Nichi & " " &
                            RstrRaceName

            'レース情報が長い場合は切り捨てる
            If AMSBase.Cmn.GfnLenB(RstrRaceJoho) > 68 Then
                ' When AMSBase.Cmn.GfnLenB reports more than 68, the full race name goes to the
                ' tooltip. The line is then cut to 66 with GfnLeftB and ends with "...".
                RstrToolTip = RstrRaceName
                RstrRaceJoho = AMSBase.Cmn.GfnLeftB(RstrRaceJoho, 66) & "..."
            End If

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

End Class
