Imports System.IO
Imports AmsDb.AmsDb

Public Class AmsDatabaseTests

    ''' <summary>
    ''' Builds a new database for each test: table T with a 2-byte primary key Code, a 10-byte Name
    ''' and a 4-byte Value, plus index 1 on Name. The four rows are written out of code order (03,
    ''' 01, 02, 04), so the reads below pass only if they follow the index and not the write order.
    ''' </summary>
    Private Shared Function NewDb() As AMSDatabase.AMSDatabase
        ' The "N" format of a new GUID gives 32 hex digits without hyphens, so each call gets its
        ' own folder under the temp path and tests never share files.
        Dim db As New AMSDatabase.AMSDatabase With {.FolderPath = Path.Combine(Path.GetTempPath, "amsdb_" & Guid.NewGuid.ToString("N"))}
        db.GfnDBCreate("TestDB")
        ' Code 2, name 10, value 4; index 1 orders by name.
        db.GfnTableCreate("T", {
            AMSDatabase.AMSDatabase.GfnSetFieldInfo("Code", 2, PRIMARY_KEY.PRIMARY),
            AMSDatabase.AMSDatabase.GfnSetFieldInfo("Name", 10, PRIMARY_KEY.NOT_PRIMARY),
            AMSDatabase.AMSDatabase.GfnSetFieldInfo("Value", 4, PRIMARY_KEY.NOT_PRIMARY)})
        db.GfnTableAddIndex("T", 1, {New FieldInfo With {.strFiledName = "Name"}})
        For Each strRow As String In {"03ミホノ", "01アイネス", "02ミホシ", "04ライス"}
            ' A record is its fields laid end to end at their byte widths, 2 + 10 + 4 = 16 bytes.
            ' For "01アイネス" the code is "01", the four katakana take 8 Shift_JIS bytes and are
            ' padded to 10, and the value is "0000".
            db.GfnDataWrite("T", AMSDatabase.AMSDatabase.GfnPaddingInBytes(strRow.Substring(0, 2), 2) & AMSDatabase.AMSDatabase.GfnPaddingInBytes(strRow.Substring(2), 10) & "0000", True)
        Next
        Return db
    End Function

    Private Shared Function Key(ByVal strField As String, ByVal strValue As String) As SelectInfo()
        Return {New SelectInfo With {.strFiledName = strField, .strFindStr = strValue}}
    End Function

    ''' <summary>
    ''' Makes one call with the first read mode, then repeats with the next mode while the result is
    ''' DB_NORMAL. It keeps the first two characters, the code, of each record. Any other result, an
    ''' error included, just ends the list.
    ''' </summary>
    Private Shared Function ReadAll(ByVal db As AMSDatabase.AMSDatabase, ByVal intIndex As UShort, ByVal stcKey() As SelectInfo, ByVal enmComp As COMPPARE, ByVal intFirstMode As Integer, ByVal intNextMode As Integer) As List(Of String)
        Dim lstCodes As New List(Of String)
        Dim strRec As String = ""
        Dim intRet As Integer = db.GfnDataSelect("T", intIndex, stcKey, enmComp, CType(intFirstMode, READMODE), strRec)
        Do While intRet = DB_NORMAL
            lstCodes.Add(strRec.Substring(0, 2))
            intRet = db.GfnDataSelect("T", intIndex, stcKey, enmComp, CType(intNextMode, READMODE), strRec)
        Loop
        Return lstCodes
    End Function

    <Fact>
    Public Sub Reads_follow_the_key_compare_and_direction()
        Dim db = NewDb()
        ' Equal on the primary key: one record, then no more.
        Assert.Equal({"02"}, ReadAll(db, 0, Key("Code", "02"), COMPPARE.EQUAL, 0, 2))
        ' From the key on, in index order (name), to the end.
        Assert.Equal({"02", "03", "04"}, ReadAll(db, 1, Key("Name", "ミホ"), COMPPARE.EQUAL_OVER, 0, 2))
        ' Prefix: only names that start with the key.
        Assert.Equal({"02", "03"}, ReadAll(db, 1, Key("Name", "ミホ"), COMPPARE.prefix, 0, 2))
        ' Backward from the last record at or before the key: Ge kinds, or read mode 1.
        Assert.Equal({"02", "01"}, ReadAll(db, 0, Key("Code", "02"), COMPPARE.Ge, 0, 2))
        Assert.Equal({"02", "01"}, ReadAll(db, 0, Key("Code", "02"), COMPPARE.LessEqual, 1, 3))
        ' A blank key reads the whole table.
        Assert.Equal({"01", "02", "03", "04"}, ReadAll(db, 0, Key("Code", ""), COMPPARE.prefix, 0, 2))
        Dim strRec As String = ""
        ' A key that is not in the table gives DB_KEY_NOTHING instead of DB_NORMAL.
        Assert.Equal(DB_KEY_NOTHING, db.GfnDataSelect("T", 0, Key("Code", "09"), COMPPARE.EQUAL, READMODE.READ_KEY_EQUAL, strRec))
    End Sub

    <Fact>
    Public Sub Records_are_replaced_by_primary_key_and_outlive_a_restart()
        Dim db = NewDb()
        ' Writing code 02 again with True replaces the row: the full read below still finds four
        ' codes, and the value now ends in 9999.
        db.GfnDataWrite("T", "02ミホシ      9999", True)
        ' A second instance opened on the same folder, given with a trailing separator, still
        ' finds the data, so the data comes from the files and not from the first instance.
        Dim other As New AMSDatabase.AMSDatabase With {.FolderPath = db.FolderPath & Path.DirectorySeparatorChar}
        Dim strRec As String = ""
        Assert.Equal(DB_NORMAL, other.GfnDataSelect("T", 0, Key("Code", "02"), COMPPARE.EQUAL, READMODE.READ_KEY_EQUAL, strRec))
        Assert.EndsWith("9999", strRec)
        Assert.Equal({"01", "02", "03", "04"}, ReadAll(other, 0, Key("Code", ""), COMPPARE.prefix, 0, 2))
        Dim intCode As Integer
        ' The name the database was created with gives True and code 0; another name gives False
        ' and -1.
        Assert.True(other.GfnCheckDBInfo("TestDB", intCode))
        Assert.Equal(0, intCode)
        Assert.False(other.GfnCheckDBInfo("OtherApp", intCode))
        Assert.Equal(-1, intCode)
    End Sub

    <Fact>
    Public Sub Byte_helpers_count_Shift_JIS_bytes()
        ' Padding counts bytes and never splits a character: three katakana need 6 bytes, only two
        ' fit in 5, and one space fills the last byte.
        Dim strPadded As String = AMSDatabase.AMSDatabase.GfnPaddingInBytes("ミホノ", 5)
        Assert.Equal("ミホ ", strPadded)
        Dim bytData() As Byte = AMSDatabase.AMSDatabase.Str2Byte("AミホB")
        ' "AミホB" is 6 bytes (1 + 2 + 2 + 1). Position 2, counted from 1, is the first byte of ミ,
        ' and 4 bytes cover ミホ.
        Assert.Equal("ミホ", AMSDatabase.AMSDatabase.MidB2S(bytData, 2, 4))
        Assert.Equal(4, AMSBase.Cmn.GfnLenB("ミホ"))
        ' Four bytes hold A (1) and ミ (2). ホ would need a fifth byte, so it is left out and not
        ' cut in half.
        Assert.Equal("Aミ", AMSBase.Cmn.GfnLeftB("AミホB", 4))
    End Sub

End Class
