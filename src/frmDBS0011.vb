' Shows one horse's prize totals and finish-count tables, drawn from a HON_ZEN_RUIKEISEI_INFO
' record. The caller sets SyoriKbn and HonZenRuikei, then calls GfnShowFormSubMain. That call
' clears the labels, binds four grids to their DataTables, and then fills them from the record.
' SyoriKbn picks which of the record's two field sets is read, the ...Heichi or the ...Syogai set.
Imports UmaJVData.JVLink_Stluct

Public Class frmDBS0011
    Inherits frmUmaBase

    ''' <summary>
    ''' Each grid is paired with its own table here, and the same pairing is used by both the init
    ''' and the fill calls.
    ''' </summary>
    Private MdtChakukai As New DataTable
    Private MdtShoritsu As New DataTable
    Private MdtJyoChakukai As New DataTable
    Private MdtJyoShoritsu As New DataTable

    Public Property SyoriKbn() As Integer
        Get
            Return MintSyoriKbn
        End Get
        Set(ByVal Value As Integer)
            MintSyoriKbn = Value
        End Set
    End Property
    ''' <summary>
    ''' A value of 1 selects the ...Heichi fields; any other value, including the default 0, selects
    ''' the ...Syogai fields.
    ''' </summary>
    Private MintSyoriKbn As Integer

    Public Property HonZenRuikei() As HON_ZEN_RUIKEISEI_INFO
        Get
            Return MstcHonZenRuikei
        End Get
        Set(ByVal Value As HON_ZEN_RUIKEISEI_INFO)
            MstcHonZenRuikei = Value
        End Set
    End Property
    Private MstcHonZenRuikei As HON_ZEN_RUIKEISEI_INFO

    ''' <summary>
    ''' Returns True unless an exception propagates. SyoriKbn and HonZenRuikei must be set
    ''' beforehand, because the fill step reads them.
    ''' </summary>
    Public Function GfnShowFormSubMain() As Boolean
        Try
            GfnShowFormSubMain = True

            ' Init has to run first so the grids are bound to their tables before any rows are
            ' filled.
            MsbInitForm()

            MsbSetHON_ZEN_RUIKEISEI_INFO()

        Catch ex As Exception
            Throw ex
        End Try
    End Function


    Private Sub MsbInitForm()
        Try
            ''項目の設定
            Me.lblHonSyokinTotal.Text = ""
            Me.lblFukaSyokin.Text = ""

            clsMasterCom.GsbInitAMSGrid_Chakukai(Me.dgvChakukai, MdtChakukai)
            clsMasterCom.GsbInitAMSGrid_Shoritsu(Me.dgvSyoritsu, MdtShoritsu)

            clsMasterCom.GsbInitAMSGrid_Chakukai(Me.dgvJyoChakukai, MdtJyoChakukai)
            clsMasterCom.GsbInitAMSGrid_Shoritsu(Me.dgvJyoSyoritsu, MdtJyoShoritsu)

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub MsbSetHON_ZEN_RUIKEISEI_INFO()
        Try
            ''項目の設定
            ''本賞金合計の設定
            ''付加賞金合計の設定
            ''競馬場別着回数の設定

            Dim ArrBamei(9) As String
            ' Builds the row labels for the per-track grid from codes "01" to "10"; for example,
            ' i=0 formats 1 as "01".
            For i As Integer = 0 To 9
                ArrBamei(i) = UmaJVData.JVData_CodeInf.GfnGetName_Keibajo(Format(i + 1, "00"))
            Next

            Dim ArrJouken() As String = {"着回数"}
            ' The same converted buffer is reused for the totals grid and then for the per-track
            ' grid, so each grid reads it right after its own GsbSetCHAKUKAI_INFO call.
            Dim cdtcChakukai(0) As clsMasterCom.CHAKUKAI_INFO

            Dim cdtcData() As CHAKUKAISU6_INFO

            ' In both branches the totals grid gets a single row labelled 着回数, and the win-rate
            ' grids are built from the same converted counts.
            If MintSyoriKbn = 1 Then
                Me.lblHonSyokinTotal.Text = GfnSetFormatGaku(MstcHonZenRuikei.HonSyokinHeichi.ToString())
                Me.lblFukaSyokin.Text = GfnSetFormatGaku(MstcHonZenRuikei.FukaSyokinHeichi.ToString())

                ReDim cdtcData(0)
                cdtcData(0) = MstcHonZenRuikei.ChakuKaisuHeichi
                clsMasterCom.GsbSetCHAKUKAI_INFO(cdtcData, cdtcChakukai)
                clsMasterCom.GsbSetAMSGrid_Chakukai(cdtcChakukai, Me.dgvChakukai, ArrJouken,
                                                    Me.MdtChakukai)
                clsMasterCom.GsbSetAMSGrid_Shoritsu(cdtcChakukai, Me.dgvSyoritsu, Me.MdtShoritsu)

                ' ChakuKaisuJyo holds two entries per track, interleaved. This branch reads the
                ' even slots 0, 2, …, 18, so track i is found at i*2.
                ReDim cdtcData(9)
                For i As Integer = 0 To 9
                    cdtcData(i) = MstcHonZenRuikei.ChakuKaisuJyo(i * 2)
                Next
                clsMasterCom.GsbSetCHAKUKAI_INFO(cdtcData, cdtcChakukai)
                clsMasterCom.GsbSetAMSGrid_Chakukai(cdtcChakukai, Me.dgvJyoChakukai, ArrBamei,
                                                    Me.MdtJyoChakukai)
                clsMasterCom.GsbSetAMSGrid_Shoritsu(cdtcChakukai, Me.dgvJyoSyoritsu, Me.MdtJyoShoritsu)

            Else
                Me.lblHonSyokinTotal.Text = GfnSetFormatGaku(MstcHonZenRuikei.HonSyokinSyogai.ToString())
                Me.lblFukaSyokin.Text = GfnSetFormatGaku(MstcHonZenRuikei.FukaSyokinSyogai.ToString())

                ReDim cdtcData(0)
                cdtcData(0) = MstcHonZenRuikei.ChakuKaisuSyogai
                clsMasterCom.GsbSetCHAKUKAI_INFO(cdtcData, cdtcChakukai)
                clsMasterCom.GsbSetAMSGrid_Chakukai(cdtcChakukai, Me.dgvChakukai, ArrJouken,
                                                    Me.MdtChakukai)
                clsMasterCom.GsbSetAMSGrid_Shoritsu(cdtcChakukai, Me.dgvSyoritsu, Me.MdtShoritsu)

                ReDim cdtcData(9)
                For i As Integer = 0 To 9
                    ' The odd slot follows its track's even slot; for example, i=3 reads index 7.
                    cdtcData(i) = MstcHonZenRuikei.ChakuKaisuJyo(i * 2 + 1)
                Next
                clsMasterCom.GsbSetCHAKUKAI_INFO(cdtcData, cdtcChakukai)
                clsMasterCom.GsbSetAMSGrid_Chakukai(cdtcChakukai, Me.dgvJyoChakukai, ArrBamei,
                                                    Me.MdtJyoChakukai)
                clsMasterCom.GsbSetAMSGrid_Shoritsu(cdtcChakukai, Me.dgvJyoSyoritsu, Me.MdtJyoShoritsu)
            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Sub


End Class
