''' <summary>
''' The ERP's part, as its VB6 program does it over COM: creates the proxy, calls Initialize, shows the
''' dialog and, when it hides, reads Cancel and the partner's details.
''' Start: GazdaERP.exe CodFiscal [PartenerExistent]
''' </summary>
Module GazdaERP

    <System.STAThread()>
    Sub Main(ByVal args As String())
        Dim proxy As New Interop.lorsadexDMS_Interop()
        proxy.Initialize(args(0), args.Length > 1 AndAlso CBool(args(1)))
        proxy.FormInstance.ShowDialog()

        Console.WriteLine("Cancel = " & proxy.Cancel)
        If proxy.Cancel Then
            Console.WriteLine("Verificarea a fost anulata.")
        Else
            Console.WriteLine("DenumirePartener = " & proxy.DenumirePartener)
            Console.WriteLine("RegCom = " & proxy.RegCom)
            Console.WriteLine("DataTVA = " & proxy.DataTVA)
            Console.WriteLine("Adresa = " & proxy.Adresa)
            Console.WriteLine("Telefon = " & proxy.Telefon)
            Console.WriteLine("Fax = " & proxy.Fax)
            Console.WriteLine("CodPostal = " & proxy.CodPostal)
            Console.WriteLine("Judet = " & proxy.Judet)
            Console.WriteLine("Localitate = " & proxy.Localitate)
            Console.WriteLine("CodFiscal = " & proxy.CodFiscal)
        End If
    End Sub

End Module
