Imports System.IO

Namespace AMSLog

    ''' <summary>
    ''' A daily log file (Log\yyyyMMdd.log) in the program's folder.
    ''' </summary>
    Public Class AMSLog

        ''' <summary>Days a log file is kept by sbDelLogFile.</summary>
        Public Const KEEP_DAYS As Integer = 7

        ''' <summary>
        ''' Instance lock, so lines written by several threads through one AMSLog are appended one
        ''' at a time; a second AMSLog instance has its own lock and does not wait on this one.
        ''' </summary>
        Private ReadOnly MobjLock As New Object

        Public ReadOnly Property LogFolder As String
            Get
                Return Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Log")
            End Get
        End Property

        Public ReadOnly Property LogFile As String
            Get
                ' The name comes from the clock at every call, so the first write after midnight
                ' starts the next day's file.
                Return Path.Combine(LogFolder, Now.ToString("yyyyMMdd") & ".log")
            End Get
        End Property

        Public Sub sbWrite(ByVal VstrKind As String, ByVal VstrMessage As String)
            SyncLock MobjLock
                Try
                    ' CreateDirectory does nothing when the folder exists, so running it before
                    ' every append costs little and recreates a folder deleted in between.
                    Directory.CreateDirectory(LogFolder)
                    ' Only IOException is caught: such a line is dropped without notice, and any
                    ' other exception reaches the caller.
                    File.AppendAllText(LogFile, Now.ToString("yyyy/MM/dd HH:mm:ss.fff") & " [" & VstrKind & "] " & VstrMessage & Environment.NewLine, Text.Encoding.UTF8)
                Catch ex As IOException
                End Try
            End SyncLock
        End Sub

        ''' <summary>Removes the log files older than KEEP_DAYS days.</summary>
        Public Sub sbDelLogFile()
            If Not Directory.Exists(LogFolder) Then Return
            For Each strFile As String In Directory.GetFiles(LogFolder, "*.log")
                ' Age is judged by the last write time: with KEEP_DAYS 7, a file last written
                ' eight days ago is removed, and today's file is kept.
                If File.GetLastWriteTime(strFile) < Now.AddDays(-KEEP_DAYS) Then
                    Try
                        File.Delete(strFile)
                    Catch ex As IOException
                    End Try
                End If
            Next
        End Sub

    End Class

End Namespace
