' Table names of the JV-Data records, as the screens name them.
Namespace UmaJVData

    Public Module JVData_Class

        Public Const NAME_JV_RA_RACE As String = "JV_RA_RACE"
        Public Const NAME_JV_RC_RECORD As String = "JV_RC_RECORD"

    End Module

End Namespace
