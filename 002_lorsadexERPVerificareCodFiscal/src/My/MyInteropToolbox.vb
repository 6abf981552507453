' Holds one InteropToolbox instance for the whole program and exposes it read-only; HideModuleName
' lets callers write My.InteropToolbox without the module name.
Namespace My
<Global.Microsoft.VisualBasic.HideModuleName()> _
Module MyInteropToolbox
    Private _toolbox As New Microsoft.InteropFormTools.InteropToolbox
  
    Public ReadOnly Property InteropToolbox() As Microsoft.InteropFormTools.InteropToolbox
        Get
            Return _toolbox
        End Get
    End Property
End Module
End Namespace
