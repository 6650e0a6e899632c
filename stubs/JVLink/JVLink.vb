' ------------------------------------------------------------------------------------------------
' STAND-IN for JV-Link (the JRA-VAN Data Lab. COM component, ProgId "JVDTLab.JVLink") and the data
' service behind it, neither of which can be had on this machine. It is NOT JV-Link: it only has
' the members JvLinkConnect calls, and it serves records from plain files instead of the service.
'
' Data folder: the environment variable JVLINK_DATA_DIR, else the folder "JVLinkData" next to the
' exe. Every file is UTF-8 text, one JV-Data record per line:
'   <SPEC>_<yyyyMMddHHmmss>.txt   stored data of data spec SPEC (RACE, DIFF, BLOD, SLOP …) made at
'                                 that time; JVOpen picks the files newer than its from-time.
'   <SPEC>_<key>.txt              real-time data (0B11, 0B12 …, 0B31 …) for a key; JVRTOpen.
'   EVENT_<name>_<key>.txt        makes the watch (JVWatchEvent) raise event <name> (JVEvtPay …)
'                                 with <key>; the file is removed once the event is raised.
' Silks and course pictures are a plain placeholder bitmap.
' ------------------------------------------------------------------------------------------------
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Text

Namespace JVDTLab

    <ComVisible(True), ProgId("JVDTLab.JVLink")>
    Public Class JVLink

        Private Const VERSION_TEXT As String = "0480"

        Public Event JVEvtPay(ByVal bstr As String)
        Public Event JVEvtWeight(ByVal bstr As String)
        Public Event JVEvtJockeyChange(ByVal bstr As String)
        Public Event JVEvtWeather(ByVal bstr As String)
        Public Event JVEvtCourseChange(ByVal bstr As String)
        Public Event JVEvtAvoid(ByVal bstr As String)
        Public Event JVEvtTimeChange(ByVal bstr As String)

        Private Shared ReadOnly SJIS As Encoding = Encoding.GetEncoding(932)

        Private MlstFiles As New List(Of String)
        Private MintFile As Integer
        Private MstrLines() As String
        Private MintLine As Integer
        Private WithEvents MtmrWatch As Timer

        Public ReadOnly Property m_JVLinkVersion As String
            Get
                Return VERSION_TEXT
            End Get
        End Property

        Private Shared Function DataDir() As String
            Dim strDir As String = Environment.GetEnvironmentVariable("JVLINK_DATA_DIR")
            If String.IsNullOrEmpty(strDir) Then strDir = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "JVLinkData")
            Return strDir
        End Function

        Public Function JVInit(ByVal sid As String) As Integer
            Return 0
        End Function

        ''' <summary>
        ''' Opens the files of the data specs (4 letters each, several may be joined) whose time stamp
        ''' is after fromtime ("yyyyMMddHHmmss", or "from-to"). -1 when there are none.
        ''' </summary>
        Public Function JVOpen(ByVal dataspec As String, ByVal fromtime As String, ByVal opt As Integer,
                               ByRef readcount As Integer, ByRef downloadcount As Integer, ByRef lastfiletimestamp As String) As Integer
            Dim strRange() As String = (fromtime & "-").Split("-"c)
            Dim lstFound As New List(Of KeyValuePair(Of String, String))
            JVClose()
            If Directory.Exists(DataDir()) Then
                For intPos As Integer = 0 To dataspec.Length - 4 Step 4
                    Dim strSpec As String = dataspec.Substring(intPos, 4)
                    For Each strFile As String In Directory.GetFiles(DataDir(), strSpec & "_*.txt")
                        Dim strStamp As String = Path.GetFileNameWithoutExtension(strFile).Substring(5)
                        If strStamp.Length <> 14 OrElse Not strStamp.All(AddressOf Char.IsDigit) Then Continue For
                        If String.CompareOrdinal(strStamp, strRange(0)) <= 0 Then Continue For
                        If strRange(1) <> "" AndAlso String.CompareOrdinal(strStamp, strRange(1)) > 0 Then Continue For
                        lstFound.Add(New KeyValuePair(Of String, String)(strStamp, strFile))
                    Next
                Next
            End If
            MlstFiles = lstFound.OrderBy(Function(p) p.Key).Select(Function(p) p.Value).ToList
            readcount = MlstFiles.Count
            downloadcount = 0
            If MlstFiles.Count = 0 Then
                lastfiletimestamp = ""
                Return -1
            End If
            lastfiletimestamp = lstFound.Max(Function(p) p.Key)
            Return 0
        End Function

        ''' <summary>Opens the real-time file of a data spec and key. -1 when there is none.</summary>
        Public Function JVRTOpen(ByVal dataspec As String, ByVal key As String) As Integer
            JVClose()
            Dim strFile As String = Path.Combine(DataDir(), dataspec & "_" & key & ".txt")
            If Not File.Exists(strFile) Then Return -1
            MlstFiles.Add(strFile)
            Return 0
        End Function

        ''' <summary>
        ''' The next record (with CR LF, as JV-Link gives it); returns its size in Shift_JIS bytes,
        ''' -1 when the next file begins, 0 after the last record.
        ''' </summary>
        Public Function JVRead(ByRef buff As String, ByRef size As Integer, ByRef filename As String) As Integer
            Do While MintFile < MlstFiles.Count
                filename = Path.GetFileName(MlstFiles(MintFile))
                If MstrLines Is Nothing Then
                    MstrLines = File.ReadAllLines(MlstFiles(MintFile), Encoding.UTF8)
                    MintLine = 0
                End If
                Do While MintLine < MstrLines.Length
                    Dim strLine As String = MstrLines(MintLine)
                    MintLine += 1
                    If strLine.Trim = "" Then Continue Do
                    buff = strLine & vbCrLf
                    size = SJIS.GetByteCount(buff)
                    Return size
                Loop
                MstrLines = Nothing
                MintFile += 1
                If MintFile < MlstFiles.Count Then Return -1
            Loop
            buff = ""
            size = 0
            Return 0
        End Function

        Public Function JVClose() As Integer
            MlstFiles = New List(Of String)
            MintFile = 0
            MstrLines = Nothing
            Return 0
        End Function

        ''' <summary>The silks picture of a 服色標示 text, as bitmap file bytes.</summary>
        Public Function JVFuku(ByVal pattern As String, ByRef buff As Object) As Integer
            buff = PlaceholderBitmap(50, 50)
            Return 0
        End Function

        ''' <summary>Writes the course picture of a course key to filepath.</summary>
        Public Function JVCourseFile2(ByVal key As String, ByVal filepath As String) As Integer
            File.WriteAllBytes(filepath, PlaceholderBitmap(256, 192))
            Return 0
        End Function

        ''' <summary>Starts the event watch: the data folder is checked for EVENT_ files twice a second.</summary>
        Public Function JVWatchEvent() As Integer
            If MtmrWatch Is Nothing Then MtmrWatch = New Timer With {.Interval = 500}
            MtmrWatch.Start()
            Return 0
        End Function

        Public Function JVWatchEventClose() As Integer
            If MtmrWatch IsNot Nothing Then MtmrWatch.Stop()
            Return 0
        End Function

        Private Sub MtmrWatch_Tick(sender As Object, e As EventArgs) Handles MtmrWatch.Tick
            If Not Directory.Exists(DataDir()) Then Return
            For Each strFile As String In Directory.GetFiles(DataDir(), "EVENT_*.txt").OrderBy(Function(f) f)
                Dim strParts() As String = Path.GetFileNameWithoutExtension(strFile).Split(New Char() {"_"c}, 3)
                If strParts.Length < 3 Then Continue For
                File.Delete(strFile)
                Select Case strParts(1)
                    Case "JVEvtPay" : RaiseEvent JVEvtPay(strParts(2))
                    Case "JVEvtWeight" : RaiseEvent JVEvtWeight(strParts(2))
                    Case "JVEvtJockeyChange" : RaiseEvent JVEvtJockeyChange(strParts(2))
                    Case "JVEvtWeather" : RaiseEvent JVEvtWeather(strParts(2))
                    Case "JVEvtCourseChange" : RaiseEvent JVEvtCourseChange(strParts(2))
                    Case "JVEvtAvoid" : RaiseEvent JVEvtAvoid(strParts(2))
                    Case "JVEvtTimeChange" : RaiseEvent JVEvtTimeChange(strParts(2))
                End Select
            Next
        End Sub

        ''' <summary>A 24-bit bitmap file: light grey with a dark grey frame.</summary>
        Private Shared Function PlaceholderBitmap(ByVal VintWidth As Integer, ByVal VintHeight As Integer) As Byte()
            Dim intRow As Integer = (VintWidth * 3 + 3) And Not 3
            Dim bytData(54 + intRow * VintHeight - 1) As Byte
            Dim SetInt = Sub(intPos As Integer, intValue As Integer) BitConverter.GetBytes(intValue).CopyTo(bytData, intPos)
            bytData(0) = AscW("B"c) : bytData(1) = AscW("M"c)
            SetInt(2, bytData.Length) : SetInt(10, 54) : SetInt(14, 40)
            SetInt(18, VintWidth) : SetInt(22, VintHeight)
            bytData(26) = 1 : bytData(28) = 24
            SetInt(34, intRow * VintHeight)
            For intY As Integer = 0 To VintHeight - 1
                For intX As Integer = 0 To VintWidth - 1
                    Dim blnFrame As Boolean = intX = 0 OrElse intY = 0 OrElse intX = VintWidth - 1 OrElse intY = VintHeight - 1
                    Dim bytColor As Byte = If(blnFrame, CByte(96), CByte(224))
                    Dim intPos As Integer = 54 + intY * intRow + intX * 3
                    bytData(intPos) = bytColor : bytData(intPos + 1) = bytColor : bytData(intPos + 2) = bytColor
                Next
            Next
            Return bytData
        End Function

    End Class

End Namespace
