Imports System.IO
Imports System.Text
Imports System.Threading
Imports AmsDb

Namespace AMSDatabase

    ''' <summary>
    ''' The record database: tables of fixed-width Shift_JIS records kept in plain files of a
    ''' folder. Index 0 of a table is its primary key; GfnTableAddIndex adds more. Each instance is
    ''' a cursor; New AMSDatabase(db) is a second cursor on the same open database.
    ''' </summary>
    Public Class AMSDatabase
        Implements IDisposable

        ''' <summary>
        ''' Key=value lines (AplName, ExeName, Format) that GfnCheckDBInfo reads and WriteInfo
        ''' writes.
        ''' </summary>
        Private Const INFO_FILE As String = "AMSDB.inf"
        ''' <summary>
        ''' Written by GfnDBCreate and GfnDataConvert; a database whose Format is below this number
        ''' gets DBERR_CODE_CONVERT_DATA_FILE from GfnCheckDBInfo.
        ''' </summary>
        Private Const FORMAT_VERSION As Integer = 1

        ''' <summary>
        ''' Code page 932 is Shift_JIS: record text, space padding and key bytes all use it, so keys
        ''' compare as Shift_JIS byte sequences.
        ''' </summary>
        Friend Shared ReadOnly SJIS As Encoding = Encoding.GetEncoding(932)
        ''' <summary>
        ''' One DbStore per normalized folder for the whole process, used only under SyncLock
        ''' MdicStores. Every instance on a folder shares its loaded tables and locks the same store
        ''' object.
        ''' </summary>
        Private Shared ReadOnly MdicStores As New Dictionary(Of String, DbStore)(StringComparer.OrdinalIgnoreCase)

        Private MstrFolderPath As String = ""
        ''' <summary>
        ''' Position of the last keyed read (modes 0 and 1), which modes 2 and 3 step from; it
        ''' belongs to this instance, so two instances on one folder read independently.
        ''' </summary>
        Private MclsCursor As Cursor

        Public Property ExeName As String = ""
        ''' <summary>True: reads wait for a writer on another thread; False: they return DB_EXCLUSION.</summary>
        Public Property ExclusionDisable As Boolean = True

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Copies the settings but not the cursor, so the new instance starts with no read
        ''' position; it resolves to the same DbStore and sees the same records.
        ''' </summary>
        Public Sub New(ByVal VclsDb As AMSDatabase)
            MstrFolderPath = VclsDb.FolderPath
            ExeName = VclsDb.ExeName
            ExclusionDisable = VclsDb.ExclusionDisable
        End Sub

        Public Property FolderPath As String
            Get
                Return MstrFolderPath
            End Get
            Set(value As String)
                MstrFolderPath = If(value, "")
                ' The cursor points into a table of the old folder's store, so it is dropped and
                ' the next step read starts over as a keyed read.
                MclsCursor = Nothing
            End Set
        End Property

#Region "Shared helpers"

        Public Shared Function Str2Byte(ByVal VstrData As String) As Byte()
            ' Nothing is treated as "", giving an empty array.
            Return SJIS.GetBytes(If(VstrData, ""))
        End Function

        ''' <summary>VintLen bytes from the 1-based byte position VintStart, as text.</summary>
        Public Shared Function MidB2S(ByVal VbytData() As Byte, ByVal VintStart As Integer, ByVal VintLen As Integer) As String
            ' A start outside the data gives "". Example: 10 bytes, start 9, length 5 gives intLen
            ' = Min(5, 10 - 9 + 1) = 2, the last two bytes.
            If VbytData Is Nothing OrElse VintStart < 1 OrElse VintStart > VbytData.Length Then Return ""
            Dim intLen As Integer = Math.Min(VintLen, VbytData.Length - VintStart + 1)
            Return SJIS.GetString(VbytData, VintStart - 1, intLen)
        End Function

        ''' <summary>Cuts or pads with spaces to exactly VintLen Shift_JIS bytes.</summary>
        Public Shared Function GfnPaddingInBytes(ByVal VstrData As String, ByVal VintLen As Integer) As String
            ' Going through PadBytes keeps a double-byte character from being cut in half.
            ' Example: "ABあ" (bytes 41 42 82 A0) to 3 bytes gives "AB" and one space, because あ
            ' needs bytes 3 and 4.
            Return SJIS.GetString(PadBytes(SJIS.GetBytes(If(VstrData, "")), VintLen))
        End Function

        ''' <summary>
        ''' Builds one entry of the field list for GfnTableCreate; the field lengths in .def order
        ''' also fix each field's byte offset in a record.
        ''' </summary>
        Public Shared Function GfnSetFieldInfo(ByVal VstrName As String, ByVal VintLen As Integer, ByVal VenmPrimary As AmsDb.AmsDb.PRIMARY_KEY) As AmsDb.AmsDb.DataFieldInfo
            Dim stcField As AmsDb.AmsDb.DataFieldInfo
            stcField.strFiledName = VstrName
            stcField.intLength = VintLen
            stcField.enmPrimary = VenmPrimary
            Return stcField
        End Function

        Private Shared Function PadBytes(ByVal VbytData() As Byte, ByVal VintLen As Integer) As Byte()
            ' The result always has exactly VintLen bytes; a VintLen of 0 gives an empty array.
            Dim bytResult(VintLen - 1) As Byte
            Dim intCopy As Integer = 0
            ' Whole characters only: a double-byte character that does not fit is left out.
            Do While intCopy < Math.Min(VintLen, VbytData.Length)
                ' Shift_JIS lead bytes 81–9F and E0 and above start a two-byte character; every
                ' other byte (ASCII, half-width kana) counts as one.
                Dim intStep As Integer = If((VbytData(intCopy) >= &H81 AndAlso VbytData(intCopy) <= &H9F) OrElse VbytData(intCopy) >= &HE0, 2, 1)
                If intCopy + intStep > VintLen Then Exit Do
                intCopy += intStep
            Loop
            ' A lone lead byte at the very end lets intCopy pass the data's length. Example: 3
            ' bytes ending in 82 with VintLen 10 gives intCopy 4, which is cut back to 3 here.
            intCopy = Math.Min(intCopy, VbytData.Length)
            Array.Copy(VbytData, bytResult, intCopy)
            ' Everything after the copied bytes is filled with spaces (32).
            For intPos As Integer = intCopy To VintLen - 1
                bytResult(intPos) = 32
            Next
            Return bytResult
        End Function

#End Region

#Region "Database and tables"

        Private Function Store() As DbStore
            If MstrFolderPath = "" Then Throw New InvalidOperationException("FolderPath is not set.")
            ' One store per folder, however its path is written.
            Dim strKey As String = Path.GetFullPath(MstrFolderPath.Replace("\"c, Path.DirectorySeparatorChar)).TrimEnd(Path.DirectorySeparatorChar)
            ' The lock ensures that two threads asking for a new folder at the same time create
            ' only one store. Keys differing only in case or in a trailing separator ("C:\db\" and
            ' "c:\db") map to the same store.
            SyncLock MdicStores
                Dim clsStore As DbStore = Nothing
                If Not MdicStores.TryGetValue(strKey, clsStore) Then
                    clsStore = New DbStore(strKey)
                    MdicStores(strKey) = clsStore
                End If
                Return clsStore
            End SyncLock
        End Function

        ''' <summary>
        ''' Checks the database information of FolderPath. RintErrCode: 0 usable, 4 no database,
        ''' 5 unreadable information, 9 older format (GfnDataConvert), -1 another application's.
        ''' </summary>
        Public Function GfnCheckDBInfo(ByVal VstrAplName As String, ByRef RintErrCode As Integer) As Boolean
            Dim clsStore As DbStore = Store()
            ' Nothing here means AMSDB.inf does not exist in the folder.
            Dim dicInfo As Dictionary(Of String, String) = clsStore.ReadInfo()
            If dicInfo Is Nothing Then
                RintErrCode = AmsDb.AmsDb.DBERR_CODE_NOT_EXIST
                Return False
            End If
            Dim intFormat As Integer
            ' A missing AplName or Format, or a Format that is not an integer, is reported as
            ' broken rather than absent.
            If Not dicInfo.ContainsKey("AplName") OrElse Not dicInfo.ContainsKey("Format") OrElse Not Integer.TryParse(dicInfo("Format"), intFormat) Then
                RintErrCode = AmsDb.AmsDb.DBERR_CODE_BROKEN
                Return False
            End If
            If dicInfo("AplName") <> VstrAplName Then
                RintErrCode = AmsDb.AmsDb.DBERR_CODE_OTHER_APPLICATION
                Return False
            End If
            ' An older format still returns True, so the caller can go on to GfnDataConvert; a
            ' Format higher than FORMAT_VERSION passes as code 0.
            If intFormat < FORMAT_VERSION Then
                RintErrCode = AmsDb.AmsDb.DBERR_CODE_CONVERT_DATA_FILE
                Return True
            End If
            RintErrCode = 0
            Return True
        End Function

        ''' <summary>Creates an empty database named VstrDbName in FolderPath, dropping its old tables.</summary>
        Public Function GfnDBCreate(ByVal VstrDbName As String) As Boolean
            ' VstrDbName is stored as AplName, the value GfnCheckDBInfo later compares with its
            ' VstrAplName. Failures surface as exceptions; the return value is always True.
            Store().Create(VstrDbName, ExeName, FORMAT_VERSION)
            Return True
        End Function

        ''' <summary>Brings the database of FolderPath to the current format.</summary>
        Public Function GfnDataConvert() As Boolean
            Dim clsStore As DbStore = Store()
            Dim dicInfo As Dictionary(Of String, String) = clsStore.ReadInfo()
            If dicInfo Is Nothing OrElse Not dicInfo.ContainsKey("AplName") Then Return False
            ' Only the information file is rewritten, keeping AplName and taking ExeName from this
            ' instance; the table files are not touched.
            clsStore.WriteInfo(dicInfo("AplName"), ExeName, FORMAT_VERSION)
            Return True
        End Function

        ''' <summary>Defines a table; an existing table keeps its records.</summary>
        Public Function GfnTableCreate(ByVal VstrTableName As String, ByVal VstcFields() As AmsDb.AmsDb.DataFieldInfo) As Boolean
            ' An empty definition is rejected before any file is written.
            If VstcFields Is Nothing OrElse VstcFields.Length = 0 Then Return False
            ' When the table already has a .def file, its definition is left as it is and the
            ' fields given here are ignored.
            Store().CreateTable(VstrTableName, VstcFields)
            Return True
        End Function

        ''' <summary>Adds (or redefines) index VintIndexNo over the named fields. 0 when done.</summary>
        Public Function GfnTableAddIndex(ByVal VstrTableName As String, ByVal VintIndexNo As UInt16, ByVal VstcFields() As AmsDb.AmsDb.FieldInfo) As Integer
            ' Index 0 is the primary key taken from the .def file and cannot be replaced here;
            ' number 0 or a Nothing field list returns DB_TABLE_NOTHING.
            If VintIndexNo = 0 OrElse VstcFields Is Nothing Then Return AmsDb.AmsDb.DB_TABLE_NOTHING
            Return Store().AddIndex(VstrTableName, VintIndexNo, VstcFields.Select(Function(f) f.strFiledName).ToArray)
        End Function

#End Region

#Region "Write and select"

        ''' <summary>Inserts a record, or replaces the one with its primary key when VblnReplace is True.</summary>
        Public Function GfnDataWrite(ByVal VstrTableName As String, ByVal VstrData As String, ByVal VblnReplace As Boolean) As Integer
            ' The text becomes Shift_JIS bytes without padding, so the stored record is exactly as
            ' long as the given string.
            Return GfnDataWrite(VstrTableName, Str2Byte(VstrData), VblnReplace)
        End Function

        Public Function GfnDataWrite(ByVal VstrTableName As String, ByVal VbytData() As Byte, ByVal VblnReplace As Boolean) As Integer
            Dim clsStore As DbStore = Store()
            ' Uses the same monitor that GfnDataSelect takes, so a read on another thread waits or
            ' gets DB_EXCLUSION while this write runs.
            SyncLock clsStore
                ' DB_NORMAL, 1 when the primary key exists and VblnReplace is False, or
                ' DB_TABLE_NOTHING when the table has no .def file.
                Return clsStore.Write(VstrTableName, VbytData, VblnReplace)
            End SyncLock
        End Function

        Public Function GfnDataSelect(ByVal VstrTableName As String, ByVal VintIndexNo As UInt16, ByVal VstcSelect() As AmsDb.AmsDb.SelectInfo,
                                      ByVal VenmComp As AmsDb.AmsDb.COMPPARE, ByVal VenmMode As AmsDb.AmsDb.READMODE, ByRef RstrData As String) As Integer
            Dim bytData() As Byte = Nothing
            Dim intRet As Integer = GfnDataSelect(VstrTableName, VintIndexNo, VstcSelect, VenmComp, VenmMode, bytData)
            ' Any result other than DB_NORMAL gives "".
            RstrData = If(intRet = AmsDb.AmsDb.DB_NORMAL, SJIS.GetString(bytData), "")
            Return intRet
        End Function

        ''' <summary>
        ''' Reads one record through index VintIndexNo. Modes 0 and 1 read by the key that
        ''' VstcSelect gives for the leading index fields (the first record at or after it, or the
        ''' last at or before it for Ge kinds and mode 1); modes 2 and 3 step from this instance's
        ''' position (see AmsDb.READMODE).
        ''' Returns 0, DB_KEY_NOTHING (16) when no (further) record fits, DB_DATA_NOTHING (17) without the table.
        ''' </summary>
        Public Function GfnDataSelect(ByVal VstrTableName As String, ByVal VintIndexNo As UInt16, ByVal VstcSelect() As AmsDb.AmsDb.SelectInfo,
                                      ByVal VenmComp As AmsDb.AmsDb.COMPPARE, ByVal VenmMode As AmsDb.AmsDb.READMODE, ByRef RbytData() As Byte) As Integer
            ' Cleared first, so every failing return leaves Nothing.
            RbytData = Nothing
            Dim clsStore As DbStore = Store()
            ' TryEnter does not wait: when another thread holds the store, ExclusionDisable False
            ' returns DB_EXCLUSION at once and True blocks until the holder leaves. Monitor is
            ' reentrant, so a thread already inside the store's lock does not block itself.
            If Not Monitor.TryEnter(clsStore) Then
                If Not ExclusionDisable Then Return AmsDb.AmsDb.DB_EXCLUSION
                Monitor.Enter(clsStore)
            End If
            Try
                Dim intMode As Integer = CInt(VenmMode)
                ' Without a usable cursor (none yet, or one on another table or index), a step
                ' read becomes the matching keyed read. Example: mode 3 on a new table runs as
                ' mode 1, a backward keyed read.
                If intMode >= 2 AndAlso (MclsCursor Is Nothing OrElse MclsCursor.TableName <> VstrTableName OrElse MclsCursor.IndexNo <> VintIndexNo) Then
                    intMode -= 2
                End If
                If intMode < 2 Then
                    Dim clsTable As DbTable = clsStore.Table(VstrTableName)
                    ' DB_DATA_NOTHING covers both a table without a .def file and an index number
                    ' that was never defined.
                    If clsTable Is Nothing OrElse Not clsTable.HasIndex(VintIndexNo) Then Return AmsDb.AmsDb.DB_DATA_NOTHING
                    ' Mode 1 and Ge reads run backward, starting at the last entry at or before
                    ' the key. The new cursor replaces this instance's old position.
                    MclsCursor = New Cursor(clsTable, VintIndexNo, VstcSelect, VenmComp, intMode = 1 OrElse VenmComp = AmsDb.AmsDb.COMPPARE.Ge)
                    Return MclsCursor.First(RbytData)
                End If
                ' Mode 3 steps back and mode 2 steps forward, unless the cursor was made backward
                ' (see Cursor.Move).
                Return MclsCursor.Move(intMode = 3, RbytData)
            Finally
                ' The monitor is released on every path, including the early Returns and
                ' exceptions.
                Monitor.Exit(clsStore)
            End Try
        End Function

#End Region

        Public Sub Dispose() Implements IDisposable.Dispose
            ' Only this instance's position is dropped; the shared store and its loaded tables
            ' stay in MdicStores.
            MclsCursor = Nothing
        End Sub

#Region "Storage"

        ''' <summary>The open tables of one folder, shared by every instance on it.</summary>
        Private Class DbStore
            Public ReadOnly Folder As String
            ''' <summary>
            ''' Tables loaded on demand by Table, keyed by name without regard to case.
            ''' </summary>
            Private ReadOnly MdicTables As New Dictionary(Of String, DbTable)(StringComparer.OrdinalIgnoreCase)

            Public Sub New(ByVal VstrFolder As String)
                Folder = VstrFolder
            End Sub

            Public Function ReadInfo() As Dictionary(Of String, String)
                Dim strFile As String = Path.Combine(Folder, INFO_FILE)
                If Not File.Exists(strFile) Then Return Nothing
                Dim dicInfo As New Dictionary(Of String, String)
                ' Each line is split at its first "="; lines with no "=" or an empty key are
                ' skipped, and a repeated key keeps its last value.
                For Each strLine As String In File.ReadAllLines(strFile, Encoding.UTF8)
                    Dim intPos As Integer = strLine.IndexOf("="c)
                    If intPos > 0 Then dicInfo(strLine.Substring(0, intPos)) = strLine.Substring(intPos + 1)
                Next
                Return dicInfo
            End Function

            Public Sub WriteInfo(ByVal VstrAplName As String, ByVal VstrExeName As String, ByVal VintFormat As Integer)
                Directory.CreateDirectory(Folder)
                ' The whole file is replaced by the three lines, so any other keys in it are lost.
                File.WriteAllLines(Path.Combine(Folder, INFO_FILE), {"AplName=" & VstrAplName, "ExeName=" & VstrExeName, "Format=" & VintFormat}, Encoding.UTF8)
            End Sub

            Public Sub Create(ByVal VstrAplName As String, ByVal VstrExeName As String, ByVal VintFormat As Integer)
                ' Locks the store, the same object GfnDataSelect and GfnDataWrite lock, so no read
                ' or write runs while the tables are dropped.
                SyncLock Me
                    ' The cache is cleared before the files are removed, so no loaded table
                    ' outlives its files.
                    MdicTables.Clear()
                    If Directory.Exists(Folder) Then
                        For Each strFile As String In Directory.GetFiles(Folder)
                            Dim strExt As String = Path.GetExtension(strFile).ToLowerInvariant
                            ' Removes .dat, .def and every .idxN file of any table; other files in
                            ' the folder remain.
                            If strExt = ".dat" OrElse strExt = ".def" OrElse strExt.StartsWith(".idx") Then File.Delete(strFile)
                        Next
                    End If
                    WriteInfo(VstrAplName, VstrExeName, VintFormat)
                End SyncLock
            End Sub

            ''' <summary>
            ''' Has no lock of its own; every caller shown here calls it while holding the store's
            ''' lock.
            ''' </summary>
            Public Function Table(ByVal VstrName As String) As DbTable
                Dim clsTable As DbTable = Nothing
                If MdicTables.TryGetValue(VstrName, clsTable) Then Return clsTable
                ' A table without a .def file is not cached, so once CreateTable writes the file,
                ' the next call finds it.
                clsTable = DbTable.Load(Folder, VstrName)
                If clsTable IsNot Nothing Then MdicTables(VstrName) = clsTable
                Return clsTable
            End Function

            Public Sub CreateTable(ByVal VstrName As String, ByVal VstcFields() As AmsDb.AmsDb.DataFieldInfo)
                SyncLock Me
                    ' An existing table, loaded or still only on disk, keeps its definition and
                    ' records.
                    If Table(VstrName) IsNot Nothing Then Return
                    Directory.CreateDirectory(Folder)
                    ' One line per field, name TAB byte length TAB P or N, in the format
                    ' DbTable.Load reads back.
                    File.WriteAllLines(Path.Combine(Folder, VstrName & ".def"),
                                       VstcFields.Select(Function(f) f.strFiledName & vbTab & f.intLength & vbTab & If(f.enmPrimary = AmsDb.AmsDb.PRIMARY_KEY.PRIMARY, "P", "N")), Encoding.UTF8)
                    ' Ensures the next Table call loads the table from the new definition file.
                    MdicTables.Remove(VstrName)
                End SyncLock
            End Sub

            Public Function AddIndex(ByVal VstrName As String, ByVal VintIndexNo As Integer, ByVal VstrFields() As String) As Integer
                SyncLock Me
                    Dim clsTable As DbTable = Table(VstrName)
                    ' One unknown field name rejects the whole index before its file is written.
                    If clsTable Is Nothing OrElse VstrFields.Any(Function(f) clsTable.FieldNo(f) < 0) Then Return AmsDb.AmsDb.DB_TABLE_NOTHING
                    ' NAME.idxN with one field name per line; Load reads these files back when the
                    ' table is next loaded.
                    File.WriteAllLines(Path.Combine(Folder, VstrName & ".idx" & VintIndexNo), VstrFields, Encoding.UTF8)
                    ' SetIndex also drops the cached order of this index number; cursors made
                    ' earlier keep the entry arrays they already hold.
                    clsTable.SetIndex(VintIndexNo, VstrFields)
                    Return AmsDb.AmsDb.DB_NORMAL
                End SyncLock
            End Function

            Public Function Write(ByVal VstrName As String, ByVal VbytData() As Byte, ByVal VblnReplace As Boolean) As Integer
                Dim clsTable As DbTable = Table(VstrName)
                If clsTable Is Nothing Then Return AmsDb.AmsDb.DB_TABLE_NOTHING
                ' No lock is taken here; GfnDataWrite holds the store's lock around this call.
                Return clsTable.Write(VbytData, VblnReplace)
            End Function
        End Class

        ''' <summary>
        ''' One table: its fields, its indexes and its records, which live in NAME.dat as an
        ''' append-only list of length-prefixed records (a later record replaces an earlier one with
        ''' the same primary key).
        ''' </summary>
        Private Class DbTable
            Public Name As String
            Private MstrDataFile As String
            Private MstrFields() As String
            ''' <summary>
            ''' Byte offset of each field: the sum of the lengths of the fields before it in .def
            ''' order.
            ''' </summary>
            Private MintStart() As Integer
            Private MintLength() As Integer
            ''' <summary>
            ''' Index number to field numbers. Index 0 holds the fields marked P, in .def order.
            ''' </summary>
            Private ReadOnly MdicIndexes As New Dictionary(Of Integer, Integer())
            ''' <summary>
            ''' One record per primary key (Base64 of its key bytes); a later write with the same
            ''' key replaces the earlier record.
            ''' </summary>
            Private ReadOnly MdicRecords As New Dictionary(Of String, Byte())(StringComparer.Ordinal)
            ''' <summary>
            ''' Cached sort order per index, cleared completely by Write and per number by SetIndex.
            ''' </summary>
            Private ReadOnly MdicSorted As New Dictionary(Of Integer, Entry())

            Public Shared Function Load(ByVal VstrFolder As String, ByVal VstrName As String) As DbTable
                Dim strDef As String = Path.Combine(VstrFolder, VstrName & ".def")
                If Not File.Exists(strDef) Then Return Nothing
                Dim clsTable As New DbTable With {.Name = VstrName, .MstrDataFile = Path.Combine(VstrFolder, VstrName & ".dat")}
                Dim lstFields As New List(Of String), lstStart As New List(Of Integer), lstLength As New List(Of Integer), lstPrimary As New List(Of Integer)
                Dim intPos As Integer = 0
                For Each strLine As String In File.ReadAllLines(strDef, Encoding.UTF8)
                    Dim strCols() As String = strLine.Split(ControlChars.Tab)
                    ' Lines with fewer than three tab-separated columns, such as blank lines, are
                    ' skipped.
                    If strCols.Length < 3 Then Continue For
                    ' The field's number is taken before it is added, so it equals its position in
                    ' the list.
                    If strCols(2) = "P" Then lstPrimary.Add(lstFields.Count)
                    lstFields.Add(strCols(0))
                    lstStart.Add(intPos)
                    lstLength.Add(CInt(strCols(1)))
                    ' Example: CD of length 4 then NAME of length 20 gives starts 0 and 4 and
                    ' records of 24 bytes.
                    intPos += CInt(strCols(1))
                Next
                clsTable.MstrFields = lstFields.ToArray
                clsTable.MintStart = lstStart.ToArray
                clsTable.MintLength = lstLength.ToArray
                clsTable.MdicIndexes(0) = lstPrimary.ToArray
                For Each strIdx As String In Directory.GetFiles(VstrFolder, VstrName & ".idx*")
                    Dim intNo As Integer
                    ' ".idx3" gives Substring(4) = "3"; files whose suffix after ".idx" is not an
                    ' integer are ignored.
                    If Integer.TryParse(Path.GetExtension(strIdx).Substring(4), intNo) Then clsTable.SetIndex(intNo, File.ReadAllLines(strIdx, Encoding.UTF8))
                Next
                ' Records are loaded last because KeyText needs index 0, which is set just above.
                clsTable.LoadRecords()
                Return clsTable
            End Function

            Private Sub LoadRecords()
                If Not File.Exists(MstrDataFile) Then Return
                Dim intCount As Integer = 0
                ' Each record is an Int32 byte length (little-endian, as BinaryReader reads it)
                ' followed by that many bytes.
                Using stmData As New FileStream(MstrDataFile, FileMode.Open, FileAccess.Read), rdrData As New BinaryReader(stmData)
                    Do While stmData.Position + 4 <= stmData.Length
                        Dim intLen As Integer = rdrData.ReadInt32
                        Dim bytRecord() As Byte = rdrData.ReadBytes(intLen)
                        ' A record cut short at the end of the file ends the reading and is not
                        ' loaded.
                        If bytRecord.Length < intLen Then Exit Do
                        ' Reading in file order lets later copies of a primary key overwrite
                        ' earlier ones, giving append-only replacement.
                        MdicRecords(KeyText(0, bytRecord)) = bytRecord
                        intCount += 1
                    Loop
                End Using
                ' Records replaced many times are dropped from the file.
                If intCount > 2 * MdicRecords.Count + 1000 Then
                    ' FileMode.Create truncates the file; the rewrite keeps one copy per key, so
                    ' the file is rewritten once it holds more than twice as many records as
                    ' distinct keys, plus 1000. Example: 100 keys trigger this above 1200 records.
                    ' A cut-short tail is dropped as well.
                    Using stmData As New FileStream(MstrDataFile, FileMode.Create, FileAccess.Write), wtrData As New BinaryWriter(stmData)
                        For Each bytRecord As Byte() In MdicRecords.Values
                            wtrData.Write(bytRecord.Length)
                            wtrData.Write(bytRecord)
                        Next
                    End Using
                End If
            End Sub

            Public Function FieldNo(ByVal VstrField As String) As Integer
                ' Ignores case and blanks around the asked name; returns -1 when no field matches.
                Return Array.FindIndex(MstrFields, Function(f) String.Equals(f, If(VstrField, "").Trim, StringComparison.OrdinalIgnoreCase))
            End Function

            Public Sub SetIndex(ByVal VintNo As Integer, ByVal VstrFields() As String)
                ' Blank lines of an .idx file are skipped; the others become field numbers in the
                ' order given.
                MdicIndexes(VintNo) = VstrFields.Where(Function(f) f.Trim <> "").Select(Function(f) FieldNo(f)).ToArray
                MdicSorted.Remove(VintNo)
            End Sub

            Public Function HasIndex(ByVal VintNo As Integer) As Boolean
                Return MdicIndexes.ContainsKey(VintNo)
            End Function

            Public Function IndexFields(ByVal VintNo As Integer) As Integer()
                Return MdicIndexes(VintNo)
            End Function

            Public Function FieldLength(ByVal VintField As Integer) As Integer
                Return MintLength(VintField)
            End Function

            ''' <summary>The bytes of the index's fields of a record, spaces where the record is short.</summary>
            Public Function KeyBytes(ByVal VintNo As Integer, ByVal VbytRecord() As Byte) As Byte()
                ' The key is the index's fields concatenated in index order.
                Dim lstKey As New List(Of Byte)
                For Each intField As Integer In MdicIndexes(VintNo)
                    For intPos As Integer = MintStart(intField) To MintStart(intField) + MintLength(intField) - 1
                        ' Bytes past the end of a short record count as spaces, so it compares
                        ' like the same record padded with spaces.
                        lstKey.Add(If(intPos < VbytRecord.Length, VbytRecord(intPos), CByte(32)))
                    Next
                Next
                Return lstKey.ToArray
            End Function

            Private Function KeyText(ByVal VintNo As Integer, ByVal VbytRecord() As Byte) As String
                ' Base64 turns the key bytes into a dictionary key; with the ordinal comparer,
                ' equal strings mean equal bytes.
                Return Convert.ToBase64String(KeyBytes(VintNo, VbytRecord))
            End Function

            Public Function Write(ByVal VbytData() As Byte, ByVal VblnReplace As Boolean) As Integer
                Dim strKey As String = KeyText(0, VbytData)
                ' Returns 1 for an existing key when not replacing; nothing is written.
                If Not VblnReplace AndAlso MdicRecords.ContainsKey(strKey) Then Return 1
                Using stmData As New FileStream(MstrDataFile, FileMode.Append, FileAccess.Write), wtrData As New BinaryWriter(stmData)
                    ' Appended to the file before memory is updated, in the same length-prefixed
                    ' format that LoadRecords reads.
                    wtrData.Write(VbytData.Length)
                    wtrData.Write(VbytData)
                End Using
                MdicRecords(strKey) = VbytData
                ' Any index order may change, so every cached sort is dropped; cursors made
                ' earlier keep their old arrays.
                MdicSorted.Clear()
                Return AmsDb.AmsDb.DB_NORMAL
            End Function

            ''' <summary>The records in the order of index VintNo (ties in primary key order).</summary>
            Public Function Sorted(ByVal VintNo As Integer) As Entry()
                Dim entList() As Entry = Nothing
                If MdicSorted.TryGetValue(VintNo, entList) Then Return entList
                ' The primary key is appended to each sort key. Primary keys are unique, so no two
                ' entries tie and equal index values fall in primary key order.
                entList = MdicRecords.Values.Select(Function(r) New Entry With {.Key = KeyBytes(VintNo, r).Concat(KeyBytes(0, r)).ToArray, .Record = r}).ToArray
                ' A full comparison in unsigned byte order, in which a key that is a prefix of
                ' another sorts first.
                Array.Sort(entList, Function(a, b) CompareBytes(a.Key, b.Key, Integer.MaxValue))
                MdicSorted(VintNo) = entList
                Return entList
            End Function
        End Class

        Private Class Entry
            Public Key() As Byte
            Public Record() As Byte
        End Class

        Private Shared Function CompareBytes(ByVal VbytA() As Byte, ByVal VbytB() As Byte, ByVal VintLen As Integer) As Integer
            ' Compares at most VintLen bytes. Example: entry key "AB12" against "AB" with VintLen
            ' 2 gives 0, which is how a cursor matches only the leading bytes.
            Dim intLen As Integer = Math.Min(VintLen, Math.Min(VbytA.Length, VbytB.Length))
            For intPos As Integer = 0 To intLen - 1
                If VbytA(intPos) <> VbytB(intPos) Then Return CInt(VbytA(intPos)) - CInt(VbytB(intPos))
            Next
            ' Equal over the whole VintLen means equal; otherwise the shorter array is the
            ' smaller.
            If intLen >= VintLen Then Return 0
            Return VbytA.Length.CompareTo(VbytB.Length)
        End Function

        ''' <summary>A read position in one index of one table.</summary>
        Private Class Cursor
            Public ReadOnly TableName As String
            Public ReadOnly IndexNo As Integer
            ''' <summary>
            ''' Snapshot of the table's order when the cursor was made; later writes are not seen
            ''' through this cursor.
            ''' </summary>
            Private ReadOnly MentList() As Entry
            Private ReadOnly MbytKey() As Byte
            ''' <summary>
            ''' For EQUAL and prefix reads, reaching an entry whose leading bytes differ from the
            ''' key ends the reading with DB_KEY_NOTHING.
            ''' </summary>
            Private ReadOnly MblnFilter As Boolean
            Private ReadOnly MblnBackward As Boolean
            Private MintPos As Integer

            Public Sub New(ByVal VclsTable As DbTable, ByVal VintIndexNo As Integer, ByVal VstcSelect() As AmsDb.AmsDb.SelectInfo,
                           ByVal VenmComp As AmsDb.AmsDb.COMPPARE, ByVal VblnBackward As Boolean)
                TableName = VclsTable.Name
                IndexNo = VintIndexNo
                MentList = VclsTable.Sorted(VintIndexNo)
                MblnBackward = VblnBackward
                Dim blnPrefix As Boolean = (VenmComp = AmsDb.AmsDb.COMPPARE.prefix)
                MblnFilter = (VenmComp = AmsDb.AmsDb.COMPPARE.EQUAL OrElse blnPrefix)
                ' The key: the given values of the leading index fields, up to the first one not given.
                Dim lstKey As New List(Of Byte)
                ' A field with no value or only blanks ends the key. If the first index field has
                ' none, the key is empty and every entry matches, so a forward read starts at the
                ' first entry and a backward one at the last.
                Dim intFields() As Integer = VclsTable.IndexFields(VintIndexNo)
                For intNo As Integer = 0 To intFields.Length - 1
                    Dim intField As Integer = intFields(intNo)
                    Dim strValue As String = Nothing
                    If VstcSelect IsNot Nothing Then
                        For Each stcSel As AmsDb.AmsDb.SelectInfo In VstcSelect
                            ' When several SelectInfo entries name the same field, the last one
                            ' counts.
                            If VclsTable.FieldNo(stcSel.strFiledName) = intField Then strValue = stcSel.strFindStr
                        Next
                    End If
                    If strValue Is Nothing OrElse strValue.Trim = "" Then Exit For
                    ' Trailing blanks are cut before padding, so "AB  " and "AB" give the same key
                    ' bytes.
                    Dim bytValue() As Byte = SJIS.GetBytes(strValue.TrimEnd)
                    ' True when this field is the last that contributes to the key, the index's
                    ' last field or one followed by a field without a value.
                    Dim blnLast As Boolean = (intNo = intFields.Length - 1) OrElse Not HasValue(VclsTable, VstcSelect, intFields(intNo + 1))
                    ' For a prefix read the last field is added unpadded, so it matches records
                    ' that start with the value. Example: NAME of length 20 and "AB" give a key of
                    ' just "AB", which matches "ABC" and "ABX". Otherwise the field is padded to
                    ' its full length and must match exactly.
                    If blnPrefix AndAlso blnLast AndAlso bytValue.Length < VclsTable.FieldLength(intField) Then
                        lstKey.AddRange(bytValue)
                    Else
                        lstKey.AddRange(PadBytes(bytValue, VclsTable.FieldLength(intField)))
                    End If
                Next
                MbytKey = lstKey.ToArray
            End Sub

            Private Shared Function HasValue(ByVal VclsTable As DbTable, ByVal VstcSelect() As AmsDb.AmsDb.SelectInfo, ByVal VintField As Integer) As Boolean
                If VstcSelect Is Nothing Then Return False
                Return VstcSelect.Any(Function(s) VclsTable.FieldNo(s.strFiledName) = VintField AndAlso s.strFindStr IsNot Nothing AndAlso s.strFindStr.Trim <> "")
            End Function

            Private Function CompareKey(ByVal VintPos As Integer) As Integer
                ' Only as many bytes as the key has are compared, so the primary key bytes
                ' appended to the entries do not matter.
                Return CompareBytes(MentList(VintPos).Key, MbytKey, MbytKey.Length)
            End Function

            Public Function First(ByRef RbytData() As Byte) As Integer
                ' Binary search for the first entry at or after the key.
                Dim intLow As Integer = 0, intHigh As Integer = MentList.Length
                ' Lower bound: intLow ends at the first entry not less than the key, or at Length
                ' when there is none; an empty list gives 0.
                Do While intLow < intHigh
                    Dim intMid As Integer = (intLow + intHigh) \ 2
                    If CompareKey(intMid) < 0 Then intLow = intMid + 1 Else intHigh = intMid
                Loop
                If MblnBackward Then
                    ' The last entry at or before the key.
                    Do While intLow < MentList.Length AndAlso CompareKey(intLow) = 0
                        ' Moves past the run of entries equal to the key, then steps back one.
                        ' Example: keys 1 2 2 3 searched for 2 give lower bound 1, run end 3,
                        ' position 2. With no equal entry, the position is the last entry below
                        ' the key, or -1.
                        intLow += 1
                    Loop
                    MintPos = intLow - 1
                Else
                    MintPos = intLow
                End If
                ' A position outside the list gives DB_KEY_NOTHING.
                Return Current(RbytData, AmsDb.AmsDb.DB_KEY_NOTHING)
            End Function

            Public Function Move(ByVal VblnBack As Boolean, ByRef RbytData() As Byte) As Integer
                ' Once the cursor has run off either end it stays there, and every further Move
                ' returns DB_KEY_NOTHING.
                If MintPos < 0 OrElse MintPos >= MentList.Length Then Return AmsDb.AmsDb.DB_KEY_NOTHING
                ' A backward cursor steps back for mode 2 as well as mode 3.
                MintPos += If(VblnBack OrElse MblnBackward, -1, 1)
                Return Current(RbytData, AmsDb.AmsDb.DB_KEY_NOTHING)
            End Function

            Private Function Current(ByRef RbytData() As Byte, ByVal VintEnd As Integer) As Integer
                If MintPos < 0 OrElse MintPos >= MentList.Length Then Return VintEnd
                ' A filtered read stops at the first entry outside the key, but the position still
                ' moves on, so the next Move steps past it.
                If MblnFilter AndAlso CompareKey(MintPos) <> 0 Then Return AmsDb.AmsDb.DB_KEY_NOTHING
                RbytData = MentList(MintPos).Record
                Return AmsDb.AmsDb.DB_NORMAL
            End Function
        End Class

#End Region

    End Class

End Namespace
