''' <summary>
''' Hosts the LorsadexVerifCF1 control as a dialog that checks a partner by fiscal code, then hands
''' the control's partner details to callers through read-only properties that read the control
''' directly. The two-argument constructor passes the fiscal code to the control. When
''' PartenerExistent is True, it also disables the control's cmdPreluare button. Cancel starts True
''' in both constructors and turns False only when the control raises PreluareDate, so closing
''' through CloseMe leaves it True. Both handlers call Hide instead of Close, so the form and
''' control are not disposed and their values can still be read afterwards, as lorsadexDMS_Interop
''' does.
''' </summary>
Public Class VerifDateParteneri
    Dim mvarCodFiscal As String = ""
    Dim mvarCancel As Boolean
    Dim mvarPartenerExistent As Boolean

    Public Sub New()
        Call MyBase.New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        mvarCancel = True
    End Sub
    Public Sub New(ByVal CodFiscal As String, ByVal PartenerExistent As Boolean)
        Call MyBase.New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        mvarCancel = True
        mvarCodFiscal = CodFiscal
        mvarPartenerExistent = PartenerExistent
        ' Must come after InitializeComponent, because LorsadexVerifCF1 is created there.
        LorsadexVerifCF1.SetCodFiscal(CodFiscal)
        If mvarPartenerExistent Then
            LorsadexVerifCF1.cmdPreluare.Enabled = False
        End If
    End Sub
    Public ReadOnly Property DenumirePartener() As String
        Get
            DenumirePartener = LorsadexVerifCF1.Partener
        End Get
    End Property
    Public ReadOnly Property DataTVA() As String
        Get
            DataTVA = LorsadexVerifCF1.DataTVA
        End Get
    End Property
   
    Public ReadOnly Property Telefon() As String
        Get
            Telefon = LorsadexVerifCF1.Telefon
        End Get
    End Property
    Public ReadOnly Property Fax() As String
        Get
            Fax = LorsadexVerifCF1.Fax
        End Get
    End Property
    Public ReadOnly Property RegCom() As String
        Get
            RegCom = LorsadexVerifCF1.RegCom
        End Get
    End Property

    Public ReadOnly Property Adresa() As String
        Get
            Adresa = LorsadexVerifCF1.Adresa
        End Get
    End Property
    Public ReadOnly Property Judet() As String
        Get
            Judet = LorsadexVerifCF1.Judet
        End Get
    End Property
    Public ReadOnly Property Localitate() As String
        Get
            Localitate = LorsadexVerifCF1.Localitate
        End Get
    End Property
    Public ReadOnly Property CodPostal() As String
        Get
            CodPostal = LorsadexVerifCF1.CodPostal
        End Get
    End Property
    Public ReadOnly Property CodFiscal() As String
        Get
            CodFiscal = LorsadexVerifCF1.CodFiscal
        End Get
    End Property
    Public ReadOnly Property Cancel() As Boolean
        Get
            Cancel = mvarCancel
        End Get
    End Property

    Private Sub LorsadexVerifCF1_CloseMe() Handles LorsadexVerifCF1.CloseMe
        Me.Hide()
    End Sub

    Private Sub LorsadexVerifCF1_PreluareDate() Handles LorsadexVerifCF1.PreluareDate
        mvarCancel = False
        Me.Hide()
    End Sub
    Private Sub LorsadexVerifCF1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LorsadexVerifCF1.Load

    End Sub
   
End Class
