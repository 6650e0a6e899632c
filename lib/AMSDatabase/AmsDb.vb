Namespace AmsDb

    ''' <summary>
    ''' Constants, enums and structures of the record database (see AMSDatabase.AMSDatabase).
    ''' </summary>
    Public Class AmsDb

        ''' <summary>Read or write done.</summary>
        Public Const DB_NORMAL As Integer = 0
        ''' <summary>No record fits the key, or a step found no further record: the read has ended.</summary>
        Public Const DB_KEY_NOTHING As Integer = 16
        ''' <summary>
        ''' No data at all: the table or index is not defined. A missing record is DB_KEY_NOTHING, so that
        ''' reading an unset setting keeps its default (clsUMA_CONFIG, first start).
        ''' </summary>
        Public Const DB_DATA_NOTHING As Integer = 17
        Public Const DB_DATA_NOTHING_AND_END_READ As Integer = 17
        ''' <summary>Another thread is writing the database and this instance does not wait (ExclusionDisable False).</summary>
        Public Const DB_EXCLUSION As Integer = 23
        ''' <summary>GfnDataWrite, GfnTableAddIndex: the table or a field is not defined.</summary>
        Public Const DB_TABLE_NOTHING As Integer = 31
        ''' <summary>GfnCheckDBInfo: no database in the folder.</summary>
        Public Const DBERR_CODE_NOT_EXIST As Integer = 4
        ''' <summary>GfnCheckDBInfo: the database information cannot be read.</summary>
        Public Const DBERR_CODE_BROKEN As Integer = 5
        ''' <summary>GfnCheckDBInfo: the data files are of an older format and need GfnDataConvert.</summary>
        Public Const DBERR_CODE_CONVERT_DATA_FILE As Integer = 9
        ''' <summary>GfnCheckDBInfo: the folder holds the database of another application.</summary>
        Public Const DBERR_CODE_OTHER_APPLICATION As Integer = -1

        Public Enum PRIMARY_KEY
            NOT_PRIMARY = 0
            PRIMARY = 1
        End Enum

        ''' <summary>
        ''' How the key of SelectInfo meets the records (key OP record). EQUAL kinds return only
        ''' records whose leading index fields equal the key; prefix kinds compare the last given
        ''' field as a prefix. EQUAL_OVER and LessEqual read from the first record at or after the
        ''' key onward; Ge and its kinds read from the last record at or before the key backward.
        ''' </summary>
        Public Enum COMPPARE
            EQUAL = 0
            COMP_EQ = 0
            cpMatch = 0
            EQ = 0
            EQUAL_OVER = 1
            IN_AND_OVER = 1
            LessEqual = 2
            Ge = 3
            FIRST_MATCH = 3
            KEY_PARTIAL_MATCH = 3
            prefix = 4
            PARTIAL_MATCH = 4
            nullOp = 5
        End Enum

        ''' <summary>
        ''' 0: keyed read as COMPPARE says; 1: keyed read from the last record at or before the key,
        ''' stepping backward; 2: the next record in the direction of the keyed read; 3: the record
        ''' before the current one.
        ''' </summary>
        Public Enum READMODE
            READ_KEY_EQUAL = 0
            RECONNECT = 0
            READ = 0
            KeyRead = 0
            READ_KEY = 0
            READ_EQUAL = 0
            READ_FIRST = 0
            ReadMode_First = 0
            NORMAL = 0
            READ_NORMAL = 0
            FORWARD = 0
            rmLock = 0
            CURRENT = 0
            READ_KEY_LAST = 1
            [NEXT] = 2
            ReadNext = 2
            READ_KEY_NEXT = 2
            PREVIOUS = 3
        End Enum

        ''' <summary>A field of a table, in record order.</summary>
        Public Structure DataFieldInfo
            Public strFiledName As String
            Public intLength As Integer
            Public enmPrimary As PRIMARY_KEY
        End Structure

        ''' <summary>A field of an added index, in key order.</summary>
        Public Structure FieldInfo
            Public strFiledName As String
        End Structure

        ''' <summary>A key field and its value for GfnDataSelect.</summary>
        Public Structure SelectInfo
            Public strFiledName As String
            Public strFindStr As String
        End Structure

    End Class

End Namespace
