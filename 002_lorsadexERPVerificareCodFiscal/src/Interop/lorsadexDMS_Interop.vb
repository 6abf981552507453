Imports System.Security.Permissions
Imports System.Runtime.InteropServices
Imports Microsoft.InteropFormTools

Namespace Interop
''' <summary>
''' COM proxy for the dialog. AutoDual exposes a dual class interface to early-bound and late-bound
''' callers, and events are sourced from the sink interface.
''' </summary>
<ComSourceInterfaces(GetType(IHelloWorldFormEventSink)), _
     ClassInterface(ClassInterfaceType.AutoDual), _
     ComVisible(True)> _
Public Class lorsadexDMS_Interop
   Inherits InteropFormProxyBase
 

   Public Sub New()
      MyBase.new()
      ' A default form is registered so the properties work even before Initialize is called. Its
      ' Cancel reads True.
      Me.FormInstance = New VerifDateParteneri()
      Me.RegisterFormInstance()
   End Sub

#Region "Wrapper Form Methods"
   Public Overridable Sub Initialize(ByVal CodFiscal As String, ByVal PartenerExistent As Boolean)
      ' The previous form is unregistered before it is replaced, so only the current instance
      ' stays registered.
      Me.UnregisterFormInstance()
      Me.FormInstance = New VerifDateParteneri(CodFiscal,PartenerExistent)

' Must follow the FormInstance assignment, because it registers the instance currently held.
Me.RegisterFormInstance()
   End Sub

#End Region

#Region "Wrapper Form Properties"

    'Properties are needed when methods are redefined on the name and use 
    'different types for accessing data. For example, VB 6 allows properties
    'to have 'Property Get and Set' pair without type conversion. To achieve 
    'that we need to define overloaded 'Property Get' and Set' methods 
    'Overloaded methods are not CLS-Compliant and hence we need get rid 
    'of properties that are overloaded.

   Public ReadOnly Property DenumirePartener() As String
      Get
         ' Every property casts FormInstance and returns the form's current state, so read the
         ' values after the dialog has been shown and hidden.
         With CType(Me.FormInstance, VerifDateParteneri)
            Return .DenumirePartener
         End With
      End Get
   End Property
   Public ReadOnly Property RegCom() As String
      Get
         With CType(Me.FormInstance, VerifDateParteneri)
            Return .RegCom
         End With
      End Get
   End Property
   Public ReadOnly Property DataTVA() As String
      Get
         With CType(Me.FormInstance, VerifDateParteneri)
            Return .DataTVA
         End With
      End Get
   End Property
   Public ReadOnly Property Adresa() As String
    Get
         With CType(Me.FormInstance, VerifDateParteneri)
            Return .Adresa
         End With
      End Get
   End Property
   Public ReadOnly Property Telefon() As String
      Get
         With CType(Me.FormInstance, VerifDateParteneri)
            Return .Telefon
         End With
      End Get
   End Property
   Public ReadOnly Property Fax() As String
      Get
         With CType(Me.FormInstance, VerifDateParteneri)
            Return .Fax
         End With
      End Get
   End Property
   Public ReadOnly Property CodPostal() As String
      Get
         With CType(Me.FormInstance, VerifDateParteneri)
            Return .CodPostal
         End With
      End Get
   End Property
    Public ReadOnly Property Judet() As String
      Get
         With CType(Me.FormInstance, VerifDateParteneri)
            Return .Judet
         End With
      End Get
   End Property
    Public ReadOnly Property Localitate() As String
      Get
         With CType(Me.FormInstance, VerifDateParteneri)
            Return .Localitate
         End With
      End Get
   End Property
   Public ReadOnly Property CodFiscal() As String
      Get
         With CType(Me.FormInstance, VerifDateParteneri)
            Return .CodFiscal
         End With
      End Get
    End Property
    Public ReadOnly Property Cancel() As Boolean
        Get
            With CType(Me.FormInstance, VerifDateParteneri)
                ' True unless PreluareDate fired before the form hid. Check it before using the
                ' other values.
                Return .Cancel
            End With
        End Get
    End Property

#End Region
End Class
End Namespace
