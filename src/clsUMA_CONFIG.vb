''cmnConfigの読込
Public Class clsUMA_CONFIG

    ''' <summary>
    ''' Table name used by every select and write in this class, so the three readers and GfnSetData
    ''' all address the same UMA_CONFIG table.
    ''' </summary>
    Public Shared TBL_NAME As String = "UMA_CONFIG"   'テーブル名

    '----------------------------------------------------------
    'テーブル情報
    '----------------------------------------------------------
    Public Structure UMA_CONFIG

        '      [Column name]       [Type name]    [Length]    [Default]   [Not Null]  [Constraint]
        Dim Program As String    ' varchar(50)    50 	                      *1
        Dim Section As String    ' varchar(50)    50                             *2
        Dim ConfigKey As String   ' varchar(50)   50                            *3
        Dim ConfigValue As String ' varchar(255)  255

        ''------------------------------------------------------------------------
        Public Sub Initialize()

            '' ''------------------------------------------------------------------------
            Program = ""
            Section = ""
            ConfigKey = ""
            ConfigValue = ""
        End Sub

        ''------------------------------------------------------------------------
        Public Sub SetData(ByRef strBuff As String)

            '' ''------------------------------------------------------------------------
            Dim bytData(405) As Byte

            ' Fields are sliced from the byte form of the buffer, so the offsets below are byte
            ' positions, not character positions.
            bytData = AMSDatabase.AMSDatabase.Str2Byte(strBuff)

            ' Each offset starts where the previous width ends: Program 1–50, Section 51–100,
            ' ConfigKey 101–150 and ConfigValue 151–405, a 405-byte record. Changing a column
            ' width means shifting every later offset here and the matching width in GetData.
            Program = AMSDatabase.AMSDatabase.MidB2S(bytData, 1, 50)
            Section = AMSDatabase.AMSDatabase.MidB2S(bytData, 51, 50)
            ConfigKey = AMSDatabase.AMSDatabase.MidB2S(bytData, 101, 50)
            ConfigValue = AMSDatabase.AMSDatabase.MidB2S(bytData, 151, 255)
            bytData = Nothing
        End Sub

        ''------------------------------------------------------------------------
        Public Sub GetData(ByRef strBuff As String)

            '' ''------------------------------------------------------------------------
            strBuff = ""

            ' Appends the columns in the same order and widths that SetData slices (50, 50, 50,
            ' 255), so a buffer built here lines up with SetData's offsets. The order of these
            ' four appends must stay as it is.
            strBuff = strBuff & AMSDatabase.AMSDatabase.GfnPaddingInBytes(Program, 50)
            strBuff = strBuff & AMSDatabase.AMSDatabase.GfnPaddingInBytes(Section, 50)
            strBuff = strBuff & AMSDatabase.AMSDatabase.GfnPaddingInBytes(ConfigKey, 50)
            strBuff = strBuff & AMSDatabase.AMSDatabase.GfnPaddingInBytes(ConfigValue, 255)
        End Sub

    End Structure
    '----------------------------------------------------------
    '検索情報 インデックス:0
    '----------------------------------------------------------
    Public Structure UMA_CONFIG_INDEX_0

        ' [Column name]       [Type name]    [Length]    [Default]   [Not Null]  [Constraint]
        Dim Program As String    ' varchar(50)    50                        *1
        Dim Section As String    ' varchar(50)    50                        *2
        Dim ConfigKey As String   ' varchar(50)   50                        *3

        ''' <summary>
        ''' Holds one selection entry per key column. It stays Nothing until Initialize sizes it, so
        ''' calling SetIndex before Initialize fails on a null array.
        ''' </summary>
        Dim stcIndexInfo() As AmsDb.AmsDb.SelectInfo

        ''------------------------------------------------------------------------
        Public Sub Initialize()

            ''------------------------------------------------------------------------
            Program = ""
            Section = ""
            ConfigKey = ""
            ' An upper bound of 2 gives three entries, one each for Program, Section and
            ' ConfigKey, which SetIndex fills.
            ReDim stcIndexInfo(2)

        End Sub

        ''------------------------------------------------------------------------
        Public Sub SetIndex()

            ''------------------------------------------------------------------------
            stcIndexInfo(0).strFiledName = "Program"
            ' Copies the current key values into the entries. The keys must be assigned before
            ' SetIndex, and later changes to them are not seen until SetIndex runs again.
            stcIndexInfo(0).strFindStr = Program

            stcIndexInfo(1).strFiledName = "Section"
            stcIndexInfo(1).strFindStr = Section

            stcIndexInfo(2).strFiledName = "ConfigKey"
            stcIndexInfo(2).strFindStr = ConfigKey
        End Sub
    End Structure

    ''' <summary>
    ''' Field descriptors for the table, left Nothing until GfnGetFields fills them.
    ''' </summary>
    Public Shared AllFld() As AmsDb.AmsDb.DataFieldInfo = Nothing


    ''格納項目（フィールド）の設定
    ''------------------------------------------------------------------------
    Public Shared Sub GfnGetFields()

        ''------------------------------------------------------------------------
        Try

            ' 格納項目（フィールド）を格納する配列の領域を確保します。
            ReDim AllFld(3)
            ' 格納項目（フィールド）の数だけ繰り返します。
            AllFld(0) = AMSDatabase.AMSDatabase.GfnSetFieldInfo("Program", 50, AmsDb.AmsDb.PRIMARY_KEY.PRIMARY)
            ' The widths match the UMA_CONFIG structure. Program, Section and ConfigKey together
            ' form the primary key, the same three columns UMA_CONFIG_INDEX_0 searches on, and
            ' ConfigValue is the only non-key column.
            AllFld(1) = AMSDatabase.AMSDatabase.GfnSetFieldInfo("Section", 50, AmsDb.AmsDb.PRIMARY_KEY.PRIMARY)
            AllFld(2) = AMSDatabase.AMSDatabase.GfnSetFieldInfo("ConfigKey", 50, AmsDb.AmsDb.PRIMARY_KEY.PRIMARY)
            AllFld(3) = AMSDatabase.AMSDatabase.GfnSetFieldInfo("ConfigValue", 255, AmsDb.AmsDb.PRIMARY_KEY.NOT_PRIMARY)

        Catch ex As Exception

            ' 例外が発生した時の処理
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Reads one setting as an Integer by exact match on the trimmed program, section and key. The
    ''' value goes to RintGetValue, and the return value only reports whether a matching row was
    ''' found.
    ''' </summary>
    Public Shared Function GfnGetInteger( _
     ByVal VclsUmaDb As AMSDatabase.AMSDatabase, _
     ByVal VstrProgram As String, _
     ByVal VstrSection As String, _
     ByVal VstrConfigKey As String, _
     ByVal VintDefault As Integer, _
     ByRef RintGetValue As Integer) As Boolean

        Dim intRtn As Integer
        Dim strBuff As String
        Dim UMA_CONFIG As UMA_CONFIG
        Dim UMA_CONFIG_INDEX_0 As UMA_CONFIG_INDEX_0

        GfnGetInteger = True

        ' The default is set first, so any path that yields no usable value leaves the caller with
        ' VintDefault. That includes a found row whose ConfigValue is blank.
        RintGetValue = VintDefault

        UMA_CONFIG.Initialize()


        Try

            intRtn = UMAConstant.RTN_OK
            strBuff = ""

            UMA_CONFIG_INDEX_0.Initialize()

            ' Keys are trimmed before the search, and GfnSetData trims the same way, so " App "
            ' and "App" address the same row. A Nothing argument throws here and is rethrown by
            ' the Catch.
            UMA_CONFIG_INDEX_0.Program = VstrProgram.Trim.ToString
            UMA_CONFIG_INDEX_0.Section = VstrSection.Trim.ToString
            UMA_CONFIG_INDEX_0.ConfigKey = VstrConfigKey.Trim.ToString
            'データをセットする
            ''インデックス情報を設定する
            UMA_CONFIG_INDEX_0.SetIndex()  'インデックスKey項目（フィールド）に条件を設定します。

            ''単一条件検索
            intRtn = mdlUmaCmn.GfnDataSelect(VclsUmaDb, TBL_NAME, 0, UMA_CONFIG_INDEX_0.stcIndexInfo, _
                                   AmsDb.AmsDb.COMPPARE.EQUAL, AmsDb.AmsDb.READMODE.RECONNECT, strBuff)

            ' Only DB_NORMAL loads the row into UMA_CONFIG. Both "nothing found" codes are handled
            ' below.
            If intRtn = AmsDb.AmsDb.DB_NORMAL Then
                UMA_CONFIG.SetData(strBuff)
                If UMA_CONFIG.ConfigValue.Trim.ToString <> "" Then
                    ' " 42 " becomes 42 after trimming. Non-numeric text such as "abc" makes CType
                    ' throw, and the Catch rethrows it instead of falling back to the default.
                    RintGetValue = CType(UMA_CONFIG.ConfigValue.Trim.ToString, Integer)
                End If

            ElseIf intRtn = AmsDb.AmsDb.DB_DATA_NOTHING Or _
                intRtn = AmsDb.AmsDb.DB_DATA_NOTHING_AND_END_READ Then
                ' False means no matching row, and the output already holds the default. Any other
                ' non-normal return code leaves both the default value and the True result.
                GfnGetInteger = False
            End If

        Catch ex As Exception

            Throw ex
        Finally
            UMA_CONFIG_INDEX_0 = Nothing
            UMA_CONFIG = Nothing

        End Try
    End Function
    ''' <summary>
    ''' Same lookup as GfnGetInteger, but it returns the trimmed text. Because a blank stored value
    ''' keeps VstrDefault, an empty string cannot be read back as a value distinct from the default.
    ''' </summary>
    Public Shared Function GfnGetString( _
    ByVal VclsUmaDb As AMSDatabase.AMSDatabase, _
    ByVal VstrProgram As String, _
    ByVal VstrSection As String, _
    ByVal VstrConfigKey As String, _
    ByVal VstrDefault As String, _
    ByRef RstrGetValue As String) As Boolean

        Dim intRtn As Integer
        Dim strBuff As String
        Dim UMA_CONFIG As UMA_CONFIG
        Dim UMA_CONFIG_INDEX_0 As UMA_CONFIG_INDEX_0

        GfnGetString = True

        RstrGetValue = VstrDefault

        UMA_CONFIG.Initialize()

        Try

            intRtn = UMAConstant.RTN_OK
            strBuff = ""

            UMA_CONFIG_INDEX_0.Initialize()

            UMA_CONFIG_INDEX_0.Program = VstrProgram.Trim.ToString
            UMA_CONFIG_INDEX_0.Section = VstrSection.Trim.ToString
            UMA_CONFIG_INDEX_0.ConfigKey = VstrConfigKey.Trim.ToString
            'データをセットする
            ''インデックス情報を設定する
            UMA_CONFIG_INDEX_0.SetIndex()  'インデックスKey項目（フィールド）に条件を設定します。

            ''単一条件検索
            intRtn = mdlUmaCmn.GfnDataSelect(VclsUmaDb, TBL_NAME, 0, UMA_CONFIG_INDEX_0.stcIndexInfo, _
                                   AmsDb.AmsDb.COMPPARE.EQUAL, AmsDb.AmsDb.READMODE.RECONNECT, strBuff)

            If intRtn = AmsDb.AmsDb.DB_NORMAL Then
                UMA_CONFIG.SetData(strBuff)
                If UMA_CONFIG.ConfigValue.Trim.ToString <> "" Then
                    RstrGetValue = UMA_CONFIG.ConfigValue.Trim.ToString
                End If

            ElseIf intRtn = AmsDb.AmsDb.DB_DATA_NOTHING Or _
                intRtn = AmsDb.AmsDb.DB_DATA_NOTHING_AND_END_READ Then
                GfnGetString = False
            End If

        Catch ex As Exception

            Throw ex
        Finally

            UMA_CONFIG_INDEX_0 = Nothing
            UMA_CONFIG = Nothing

        End Try
    End Function
    ''' <summary>
    ''' Boolean lookup that follows the same steps as GfnGetInteger: default first, trimmed keys, a
    ''' single equal-match select, and False only when no row exists.
    ''' </summary>
    Public Shared Function GfnGetBoolean( _
   ByVal VclsUmaDb As AMSDatabase.AMSDatabase, _
   ByVal VstrProgram As String, _
   ByVal VstrSection As String, _
   ByVal VstrConfigKey As String, _
   ByVal VblnDefault As Boolean, _
   ByRef RblnGetValue As Boolean) As Boolean

        Dim intRtn As Integer
        Dim strBuff As String
        Dim UMA_CONFIG As UMA_CONFIG
        Dim UMA_CONFIG_INDEX_0 As UMA_CONFIG_INDEX_0

        GfnGetBoolean = True

        RblnGetValue = VblnDefault

        UMA_CONFIG.Initialize()

        Try

            intRtn = UMAConstant.RTN_OK
            strBuff = ""

            UMA_CONFIG_INDEX_0.Initialize()

            UMA_CONFIG_INDEX_0.Program = VstrProgram.Trim.ToString
            UMA_CONFIG_INDEX_0.Section = VstrSection.Trim.ToString
            UMA_CONFIG_INDEX_0.ConfigKey = VstrConfigKey.Trim.ToString
            'データをセットする
            ''インデックス情報を設定する
            UMA_CONFIG_INDEX_0.SetIndex()  'インデックスKey項目（フィールド）に条件を設定します。

            ''単一条件検索
            intRtn = mdlUmaCmn.GfnDataSelect(VclsUmaDb, TBL_NAME, 0, UMA_CONFIG_INDEX_0.stcIndexInfo, _
                                   AmsDb.AmsDb.COMPPARE.EQUAL, AmsDb.AmsDb.READMODE.RECONNECT, strBuff)

            If intRtn = AmsDb.AmsDb.DB_NORMAL Then
                UMA_CONFIG.SetData(strBuff)
                If UMA_CONFIG.ConfigValue.Trim.ToString <> "" Then
                    ' Only the exact text "1" counts as True. Any other non-blank value, such as
                    ' "0", "true" or "Y", gives False, and a blank value keeps the default. This
                    ' matches the "1" and "0" that GfnSetBoolean writes.
                    If UMA_CONFIG.ConfigValue.Trim.ToString = "1" Then
                        RblnGetValue = True
                    Else
                        RblnGetValue = False
                    End If
                End If

            ElseIf intRtn = AmsDb.AmsDb.DB_DATA_NOTHING Or _
                intRtn = AmsDb.AmsDb.DB_DATA_NOTHING_AND_END_READ Then
                GfnGetBoolean = False
            End If

        Catch ex As Exception

            Throw ex
        Finally
            UMA_CONFIG_INDEX_0 = Nothing
            UMA_CONFIG = Nothing
        End Try
    End Function
    ''' <summary>
    ''' Writes one setting by filling a full UMA_CONFIG record from the trimmed key and value. The
    ''' record is serialized with GetData and handed to GfnDataWrite.
    ''' </summary>
    Public Shared Function GfnSetData( _
   ByVal VclsUmaDb As AMSDatabase.AMSDatabase, _
   ByVal VstrProgram As String, _
   ByVal VstrSection As String, _
   ByVal VstrConfigKey As String, _
   ByVal VstrSetValue As String) As Boolean

        Dim intRtn As Integer


        Dim UMA_CONFIG As UMA_CONFIG

        Dim stcBuff As String
        '初期戻り値はTrUe()
        GfnSetData = True

        stcBuff = ""



        Try

            UMA_CONFIG.Initialize()
            ' Trimming here mirrors the trimming in the readers, so a value stored with padded
            ' keys is still found by them.
            UMA_CONFIG.Program = VstrProgram.Trim.ToString
            UMA_CONFIG.Section = VstrSection.Trim.ToString
            UMA_CONFIG.ConfigKey = VstrConfigKey.Trim.ToString
            UMA_CONFIG.ConfigValue = VstrSetValue.Trim.ToString

            UMA_CONFIG.GetData(stcBuff)
            ' The whole 405-byte record is written, in the same layout that SetData reads back in
            ' the readers.
            intRtn = VclsUmaDb.GfnDataWrite(TBL_NAME, stcBuff, True)


            ' Any nonzero return code is reported as False. Exceptions are not turned into False;
            ' they reach the caller through the Catch.
            If intRtn <> 0 Then
                GfnSetData = False
            End If

        Catch ex As Exception

            ' 例外が発生した時の処理
            Throw ex
        Finally
            UMA_CONFIG = Nothing
        End Try

    End Function
    ''' <summary>
    ''' Stores a Boolean as "1" or "0" through GfnSetData. GfnGetBoolean reads these back as True
    ''' and False.
    ''' </summary>
    Public Shared Function GfnSetBoolean( _
      ByVal VclsUmaDb As AMSDatabase.AMSDatabase, _
      ByVal VstrProgram As String, _
      ByVal VstrSection As String, _
      ByVal VstrConfigKey As String, _
      ByVal VblnSetValue As Boolean) As Boolean
        Dim strBuff As String
        GfnSetBoolean = True
        strBuff = ""

        Try

            If VblnSetValue = True Then
                strBuff = "1"
            Else
                strBuff = "0"
            End If

            ' The result of GfnSetData is returned unchanged, so a write failure shows as False
            ' here too.
            GfnSetBoolean = GfnSetData(VclsUmaDb, VstrProgram, VstrSection, VstrConfigKey, strBuff)

        Catch ex As Exception

            Throw ex
        End Try
    End Function
End Class
