''' <summary>
''' The dialog as the ERP drives it: through the COM proxy lorsadexDMS_Interop.
''' </summary>
Public Class VerifDateParteneriTeste

    ''' <summary>
    ''' Searches the form's nested controls too; a name with no match throws, since index 0 of an
    ''' empty array is out of range.
    ''' </summary>
    Private Shared Function Camp(ByVal forma As Form, ByVal nume As String) As Control
        Return forma.Controls.Find(nume, True)(0)
    End Function

    ''' <summary>
    ''' Shows the dialog modally, as the ERP does, and runs the user's actions once it is shown.
    ''' </summary>
    Private Shared Sub Arata(ByVal forma As Form, ByVal actiuni As Action)
        ' The handler runs once the dialog is on screen, so the actions click buttons inside the
        ' running modal loop and one of them must end it.
        AddHandler forma.Shown, Sub() actiuni()
        ' ShowDialog blocks until the form is hidden, so the assertion below runs only after the
        ' actions have finished.
        forma.ShowDialog()
        Assert.False(forma.Visible)
    End Sub

    ''' <summary>
    ''' Runs once for a new partner and once for an existing one: cmdPreluare must be enabled only
    ''' when PartenerExistent is False.
    ''' </summary>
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
        ' Cancel is already True before any button is pressed, so a dialog ended any way other
        ' than cmdPreluare reads as cancelled.
        Assert.True(proxy.Cancel)
    End Sub

    <Fact>
    Public Sub Preluare_AscundeDialogulSiDaDatelePartenerului()
        Dim proxy As New Interop.lorsadexDMS_Interop()
        proxy.Initialize("RO18547290", False)
        ' The details are set on the control itself, so the test needs no lookup to have filled
        ' them.
        Dim control = CType(Camp(proxy.FormInstance, "LorsadexVerifCF1"), braneRex.lorsadexVerifCF)
        control.Partener = "ALFA CONSTRUCT SRL"
        control.RegCom = "J12/345/2015"
        control.DataTVA = "01.03.2015"
        control.Adresa = "STR. EROILOR NR.10"
        control.Telefon = "0264111222"
        control.Fax = "0264111223"
        control.CodPostal = "400129"
        control.Judet = "CLUJ"
        control.Localitate = "CLUJ-NAPOCA"
        control.CodFiscal = "RO18547290"

        Arata(proxy.FormInstance, Sub() CType(Camp(proxy.FormInstance, "cmdPreluare"), Button).PerformClick())

        Assert.False(proxy.Cancel)
        ' Joining the ten values with "|" checks each value and its order in one comparison;
        ' Partener must come back as DenumirePartener.
        Assert.Equal("ALFA CONSTRUCT SRL|J12/345/2015|01.03.2015|STR. EROILOR NR.10|0264111222|0264111223|400129|CLUJ|CLUJ-NAPOCA|RO18547290",
                     String.Join("|", proxy.DenumirePartener, proxy.RegCom, proxy.DataTVA, proxy.Adresa, proxy.Telefon, proxy.Fax,
                                 proxy.CodPostal, proxy.Judet, proxy.Localitate, proxy.CodFiscal))
    End Sub

    <Fact>
    Public Sub Inchide_AscundeDialogulFaraPreluare()
        Dim proxy As New Interop.lorsadexDMS_Interop()
        proxy.Initialize("RO18547290", False)

        Arata(proxy.FormInstance, Sub() CType(Camp(proxy.FormInstance, "cmdClose"), Button).PerformClick())

        Assert.True(proxy.Cancel)
    End Sub

    <Fact>
    Public Sub Vizualizare_GolesteCampurileCititeAnterior()
        Dim proxy As New Interop.lorsadexDMS_Interop()
        proxy.Initialize("RO18547290", False)
        Dim forma As Form = proxy.FormInstance
        Dim control = CType(Camp(forma, "LorsadexVerifCF1"), braneRex.lorsadexVerifCF)
        ' These are the nine boxes cmdVizualizare must empty; txtCodFiscal is left out because it
        ' must keep the code given to Initialize.
        Dim campuri = {"txtDenumire", "txtAdresa", "txtLocalitate", "txtJudet", "txtRegCom", "txtCodPostal", "txtTelefon", "txtFax", "txtDataTVA"}
        For Each nume In campuri
            Camp(forma, nume).Text = "citit"
        Next
        control.Partener = "citit"
        control.CodPostal = "citit"
        control.CodFiscal = "citit"

        ' cmdClose follows cmdVizualizare so that the dialog is hidden and ShowDialog returns.
        Arata(forma, Sub()
                         CType(Camp(forma, "cmdVizualizare"), Button).PerformClick()
                         CType(Camp(forma, "cmdClose"), Button).PerformClick()
                     End Sub)

        For Each nume In campuri
            Assert.Equal("", Camp(forma, nume).Text)
        Next
        ' The joined string is empty only if all three values are empty or Nothing.
        Assert.Equal("", proxy.DenumirePartener & proxy.CodPostal & proxy.CodFiscal)
        Assert.Equal("RO18547290", Camp(forma, "txtCodFiscal").Text)
        Assert.Null(CType(Camp(forma, "webBrowser1"), WebBrowser).ObjectForScripting)
    End Sub

End Class
