Imports System.IO
Imports System.Runtime.InteropServices
Imports UmaJVData

Namespace JvLinkConnect

    ''' <summary>
    ''' Reads what JV-Link has opened (JVOpen / JVRTOpen) and writes each record into the table of
    ''' its kind, replacing the record of the same key. For the silks text of runners and owners it
    ''' stores the silks picture (FUKU_IMG), for course records the course picture (COURSE_IMG);
    ''' JV-Link draws both.
    ''' </summary>
    Friend Class clsJvDataStore

        Private Const NO_IMAGE As String = "No_Image"

        Private ReadOnly MobjJvLink As Object
        Private ReadOnly MclsDb As AMSDatabase.AMSDatabase
        Private ReadOnly MhstFuku As New HashSet(Of String)

        ''' <summary>Records stored so far.</summary>
        Public RecordCount As Integer
        ''' <summary>Files read so far.</summary>
        Public FileCount As Integer
        ''' <summary>Set True (e.g. from a button) to stop GfnReadAll at the next record.</summary>
        Public Cancel As Boolean
        ''' <summary>Called every 100 records and at each file change (e.g. to show progress).</summary>
        Public Progress As Action
        ''' <summary>When set, only records for which it gives True are stored.</summary>
        Public Filter As Func(Of String, Boolean)

        ''' <summary>
        ''' JV-Link, late-bound as the COM object it is. When it can't be made (not installed) a
        ''' COMException tells it, as the program's start-up expects.
        ''' </summary>
        Public Shared Function GfnCreateJvLink() As Object
            Try
                Return CreateObject("JVDTLab.JVLink")
            Catch ex As COMException
                Throw
            Catch ex As Exception
                Throw New COMException("JV-Link can't be created: " & ex.Message, ex)
            End Try
        End Function

        Public Sub New(ByVal VobjJvLink As Object, ByVal VstrDbPath As String)
            MobjJvLink = VobjJvLink
            MclsDb = clsDbCreate.GfnOpenDb(VstrDbPath)
        End Sub

        ''' <summary>
        ''' JVRead until 0 (the end); -1 is a file change, -3 a file still downloading. False on a
        ''' JV-Link error or when cancelled.
        ''' </summary>
        Public Function GfnReadAll() As Boolean
            Dim strBuff As String = ""
            Dim intSize As Integer
            Dim strFile As String = ""
            Dim intRet As Integer

            Do
                If Cancel Then Return False
                strBuff = ""
                intRet = MobjJvLink.JVRead(strBuff, intSize, strFile)
                Select Case intRet
                    Case 0
                        Exit Do
                    Case -1
                        FileCount += 1
                        If Progress IsNot Nothing Then Progress()
                    Case -3
                        Threading.Thread.Sleep(100)
                        If Progress IsNot Nothing Then Progress()
                    Case Is < 0
                        Return False
                    Case Else
                        If Filter Is Nothing OrElse Filter(strBuff) Then
                            GsbWrite(strBuff)
                            RecordCount += 1
                            If RecordCount Mod 100 = 0 AndAlso Progress IsNot Nothing Then Progress()
                        End If
                End Select
            Loop
            FileCount += 1
            If Progress IsNot Nothing Then Progress()
            Return True
        End Function

        ''' <summary>Writes one record (as JVRead gives it) into the table of its kind; other kinds are skipped.</summary>
        Public Sub GsbWrite(ByVal VstrBuff As String)
            Dim strRecord As String = VstrBuff.TrimEnd(ControlChars.Cr, ControlChars.Lf)
            Dim strTable As String = Nothing
            If strRecord.Length < 2 OrElse Not clsDbCreate.KindTables.TryGetValue(strRecord.Substring(0, 2), strTable) Then Exit Sub

            MsbWrite(strTable, AMSDatabase.AMSDatabase.Str2Byte(strRecord))

            Select Case strRecord.Substring(0, 2)
                Case "SE"
                    Dim stcSE As New JV_SE_RACE_UMA
                    stcSE.Initialize()
                    stcSE.SetData(strRecord)
                    MsbFukuImage(stcSE.Fukusyoku)
                Case "BN"
                    Dim stcBN As New JV_BN_BANUSI
                    stcBN.Initialize()
                    stcBN.SetData(strRecord)
                    MsbFukuImage(stcBN.Fukusyoku)
                Case "CS"
                    Dim stcCS As New JV_CS_COURSE
                    stcCS.Initialize()
                    stcCS.SetData(strRecord)
                    MsbCourseImage(stcCS.KaishuDate.Year & stcCS.KaishuDate.Month & stcCS.KaishuDate.Day &
                                   stcCS.JyoCD & stcCS.Kyori & stcCS.TrackCD)
            End Select
        End Sub

        Private Sub MsbWrite(ByVal VstrTable As String, ByVal VbytData() As Byte)
            Dim intRet As Integer = MclsDb.GfnDataWrite(VstrTable, VbytData, True)
            If intRet <> 0 Then Throw New InvalidOperationException(VstrTable & ": write error " & intRet)
        End Sub

        ''' <summary>Stores the silks picture of a silks text (and the "No_Image" one) unless it is there.</summary>
        Private Sub MsbFukuImage(ByVal VstrFukusyoku As String)
            For Each strKey As String In {NO_IMAGE, VstrFukusyoku.Trim}
                If strKey = "" OrElse Not MhstFuku.Add(strKey) OrElse MfnImageExists(clsDbCreate.TBL_FUKU_IMG, strKey) Then Continue For
                Dim objImage As Object = Nothing
                If MobjJvLink.JVFuku(strKey, objImage) = 0 AndAlso TypeOf objImage Is Byte() Then
                    MsbWriteImage(clsDbCreate.TBL_FUKU_IMG, strKey, CType(objImage, Byte()))
                End If
            Next
        End Sub

        ''' <summary>Stores the course picture of a course key (改修年月日+場所+距離+トラック) unless it is there.</summary>
        Private Sub MsbCourseImage(ByVal VstrKey As String)
            If VstrKey.Trim = "" OrElse MfnImageExists(clsDbCreate.TBL_COURSE_IMG, VstrKey) Then Exit Sub
            Dim strFile As String = Path.GetTempFileName()
            Try
                If MobjJvLink.JVCourseFile2(VstrKey, strFile) = 0 Then
                    MsbWriteImage(clsDbCreate.TBL_COURSE_IMG, VstrKey, File.ReadAllBytes(strFile))
                End If
            Finally
                File.Delete(strFile)
            End Try
        End Sub

        ''' <summary>An image record: the key padded to its field, then the picture's bytes.</summary>
        Private Sub MsbWriteImage(ByVal VstrTable As String, ByVal VstrKey As String, ByVal VbytImage() As Byte)
            Dim stcKey As AmsDb.AmsDb.DataFieldInfo = clsDbCreate.GfnFieldInfo(VstrTable)(0)
            Dim bytKey() As Byte = AMSDatabase.AMSDatabase.Str2Byte(AMSDatabase.AMSDatabase.GfnPaddingInBytes(VstrKey, stcKey.intLength))
            MsbWrite(VstrTable, bytKey.Concat(VbytImage).ToArray)
        End Sub

        Private Function MfnImageExists(ByVal VstrTable As String, ByVal VstrKey As String) As Boolean
            Dim stcSelect(0) As AmsDb.AmsDb.SelectInfo
            Dim bytData() As Byte = Nothing
            stcSelect(0).strFiledName = clsDbCreate.GfnFieldInfo(VstrTable)(0).strFiledName
            stcSelect(0).strFindStr = VstrKey
            Return MclsDb.GfnDataSelect(VstrTable, 0, stcSelect, AmsDb.AmsDb.COMPPARE.EQUAL, AmsDb.AmsDb.READMODE.READ_KEY_EQUAL, bytData) = 0
        End Function

    End Class

End Namespace
