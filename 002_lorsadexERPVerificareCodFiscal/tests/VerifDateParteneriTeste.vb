<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The dialog as the ERP drives it: through the COM proxy lorsadexDMS_Interop.
''' </summary>
Public Class VerifDateParteneriTeste

    Private Shared Function Camp(ByVal forma As Form, ByVal nume As String) As Control
        Return forma.Controls.Find(nume, True)(0)
    End Function

    <Theory>
    <InlineData(False)>
    <InlineData(True)>
    Public Sub Initialize_DeschideDialogulCuCodulFiscal(ByVal PartenerExistent As Boolean)
        Dim proxy As New Interop.lorsadexDMS_Interop()
        proxy.Initialize("RO18547290", PartenerExistent)

        Dim forma As Form = proxy.FormInstance
        Assert.IsType(Of VerifDateParteneri)(forma)
        Assert.Equal("RO18547290", Camp(forma, "txtCodFiscal").Text)
        Assert.Equal(Not PartenerExistent, Camp(forma, "cmdPreluare").Enabled)
        Assert.True(proxy.Cancel)
    End Sub

End Class
