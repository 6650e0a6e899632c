''' <summary>
''' Shows two grids of data from a caller-supplied CHAKUKAI_INFO array: one grid of counts and one
''' grid of rates. The caller sets ChakuKaiTitle, ChakuKaiColumn and ChakuKai before calling
''' GfnShowFormSubMain, because both steps read them. GfnShowFormSubMain first lets clsMasterCom set
''' up each grid with its own DataTable, titles it and sizes it, then has clsMasterCom fill both
''' grids through those same tables.
''' </summary>
Public Class frmDBS0012

#Region "定数定義"
    ''' <summary>
    ''' Each grid keeps one DataTable for the form's lifetime, and the same object is passed to the
    ''' grid's setup call and then to its fill call.
    ''' </summary>
    Private MdtChakukai As DataTable = New DataTable
    Private MdtShoritsu As DataTable = New DataTable
#End Region

#Region "変数定義"
    Private MintSyoriKbn As Integer
    Private MstrChakuKaiTitle As String
    ''' <summary>
    ''' Must be non-null before display, since MsbInitForm sizes both grids by its element count.
    ''' </summary>
    Private MstrChakuKaiColumn() As String
    Private MstcChakuKai() As clsMasterCom.CHAKUKAI_INFO

#End Region

#Region "プロパティ定義"
    ''' <summary>
    ''' 処理区分プロパティ
    ''' </summary>
    Public Property SyoriKbn() As Integer
        Get
            Return MintSyoriKbn
        End Get
        Set(ByVal Value As Integer)
            MintSyoriKbn = Value
        End Set
    End Property
    ''' <summary>
    ''' 着回数タイトルプロパティ
    ''' </summary>
    Public Property ChakuKaiTitle() As String
        Get
            Return MstrChakuKaiTitle
        End Get
        Set(ByVal Value As String)
            MstrChakuKaiTitle = Value
        End Set
    End Property
    ''' <summary>
    ''' 着回数列のタイトルの配列プロパティ
    ''' </summary>
    Public Property ChakuKaiColumn() As String()
        Get
            Return MstrChakuKaiColumn
        End Get
        Set(ByVal Value As String())
            MstrChakuKaiColumn = Value
        End Set
    End Property

    ''' <summary>着回数情報構造体のプロパティ</summary>
    Public Property ChakuKai() As clsMasterCom.CHAKUKAI_INFO()
        Get
            Return MstcChakuKai
        End Get
        Set(ByVal Value As clsMasterCom.CHAKUKAI_INFO())
            MstcChakuKai = Value
        End Set
    End Property
#End Region

#Region "メソッド定義"
    ''' -----------------------------------------------------------------------------
    ''' <summary>
    '''     フォームの初期表示処理を行います。</summary>
    ''' <returns>
    '''     True : 初期表示成功, False : 初期表示失敗</returns>
    ''' -----------------------------------------------------------------------------
    Public Function GfnShowFormSubMain() As Boolean
        Try
            ' The result is set to True up front and any exception is rethrown, so a failure
            ' reaches the caller as an exception rather than as False.
            GfnShowFormSubMain = True

            ''//　フォームの初期化処理
            Call MsbInitForm()

            ''//　過去成績詳細情報の設定
            Call MsbSetCHAKUKAI_INFO()

        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    '''     フォームの初期化処理を行います。</summary>
    ''' -----------------------------------------------------------------------------
    Private Sub MsbInitForm()

        Try
            Call clsMasterCom.GsbInitAMSGrid_Chakukai(Me.dgvChakukai, Me.MdtChakukai)
            Call clsMasterCom.GsbInitAMSGrid_Shoritsu(Me.dgvSyoritsu, Me.MdtShoritsu)

            Me.dgvChakukai.Columns.Item(0).HeaderText = Me.MstrChakuKaiTitle

            ' Allows 21 pixels for the header plus one template row per entry in ChakuKaiColumn;
            ' for example, 5 entries with a 22-pixel row give 21 + 5 × 22 = 131.
            Me.dgvChakukai.Height = 21 + Me.MstrChakuKaiColumn.Count * Me.dgvChakukai.RowTemplate.Height
            Me.dgvSyoritsu.Height = 21 + Me.MstrChakuKaiColumn.Count * Me.dgvSyoritsu.RowTemplate.Height

        Catch ex As Exception
            Throw ex
        End Try

    End Sub
    ''' -----------------------------------------------------------------------------
    ''' <summary>
    '''     着回数情報の設定を行います。</summary>
    ''' -----------------------------------------------------------------------------
    Private Sub MsbSetCHAKUKAI_INFO()

        Try
            ' Only the count grid gets the column-title array, while the rate grid is filled from
            ' the info array alone.
            Call clsMasterCom.GsbSetAMSGrid_Chakukai(Me.MstcChakuKai, Me.dgvChakukai, Me.MstrChakuKaiColumn, Me.MdtChakukai)
            Call clsMasterCom.GsbSetAMSGrid_Shoritsu(Me.MstcChakuKai, Me.dgvSyoritsu, Me.MdtShoritsu)

        Catch ex As Exception
            Throw ex
        End Try

    End Sub
#End Region

End Class
