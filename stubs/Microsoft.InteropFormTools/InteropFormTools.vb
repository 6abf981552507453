' Stand-in for the Microsoft Interop Forms Toolkit (not served by a registry): only the members that
' lorsadexERPVerificareCodFiscal calls. There is no COM here; a host creates the proxy as a .NET
' class and shows its FormInstance itself.
Namespace Microsoft.InteropFormTools

    ''' <summary>
    ''' Base of a COM proxy around a form. The forms registered by proxies are kept until unregistered.
    ''' </summary>
    Public MustInherit Class InteropFormProxyBase
        Private Shared ReadOnly formeInregistrate As New System.Collections.Generic.List(Of System.Windows.Forms.Form)

        Public Property FormInstance As System.Windows.Forms.Form

        Protected Sub RegisterFormInstance()
            If Not formeInregistrate.Contains(FormInstance) Then formeInregistrate.Add(FormInstance)
        End Sub

        Protected Sub UnregisterFormInstance()
            formeInregistrate.Remove(FormInstance)
        End Sub
    End Class

    ''' <summary>
    ''' The toolbox that the project shares through My.InteropToolbox.
    ''' </summary>
    Public Class InteropToolbox
    End Class

End Namespace
