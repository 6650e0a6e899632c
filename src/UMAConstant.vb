''' <summary>
''' 共通定数
''' </summary>
Public Class UMAConstant
    ''' <summary>正常終了（AmsDb.DB_NORMAL と同じ 0）</summary>
    Public Const RTN_OK As Integer = 0
End Class
