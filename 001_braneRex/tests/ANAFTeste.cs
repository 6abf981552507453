using System;
using System.Data.SqlTypes;
using System.Diagnostics;
using System.IO;
using System.Linq;
using System.Net;
using System.Net.Sockets;
using Xunit;

/// <summary>
/// Starts the ANAF stand-in on a free loopback port and points ANAF_TVA_URL at it.
/// </summary>
public sealed class ServiciuTvaPornit : IDisposable
{
    readonly Process serviciu;

    public ServiciuTvaPornit()
    {
        // Port 0 lets the operating system pick a free port. The listener is stopped right away so
        // the service can bind that port.
        var liber = new TcpListener(IPAddress.Loopback, 0);
        liber.Start();
        int port = ((IPEndPoint)liber.LocalEndpoint).Port;
        liber.Stop();

        serviciu = Process.Start(new ProcessStartInfo(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ServiciuTvaANAF.exe"), "127.0.0.1 " + port)
        {
            UseShellExecute = false,
            RedirectStandardOutput = true
        });
        // Waits for the first line the service prints, which it writes once its listener has
        // started, so no request is sent before the service can answer.
        serviciu.StandardOutput.ReadLine();
        Environment.SetEnvironmentVariable("ANAF_TVA_URL", "http://127.0.0.1:" + port + "/PlatitorTvaRest/api/v4/ws/tva");
    }

    public void Dispose()
    {
        // Kill ends the service, which would otherwise keep looping forever on GetContext.
        serviciu.Kill();
    }
}

/// <summary>
/// xUnit builds one ServiciuTvaPornit for the whole class, shares it between both tests and
/// disposes it after them.
/// </summary>
public class ANAFTeste : IClassFixture<ServiciuTvaPornit>
{
    [Fact]
    public void GETInformationFromANAF_DaDoarFirmaDinRegistruCuDataCeruta()
    {
        // 99999999 is expected to be missing from the register, so the service lists it under
        // notfound and only the other CUI comes back as a Found.
        var gasite = ANAF.GETInformationFromANAF("31245678,99999999", new DateTime(2024, 3, 15)).Cast<Found>().ToList();

        var firma = Assert.Single(gasite);
        Assert.Equal(31245678, firma.cui);
        Assert.Equal("2024-03-15", firma.data);
        Assert.Equal("BETA DISTRIBUTIE SA", firma.denumire);
        Assert.True(firma.scpTVA);
        Assert.True(firma.statusTvaIncasare);
        Assert.False(firma.statusInactivi);
        Assert.Equal("2020-01-01", firma.dataInceputTvaInc);
    }

    [Fact]
    public void FillRowFoundTable_DaColoaneleSql()
    {
        var firma = new Found
        {
            cui = 40123456, data = "2024-03-15", denumire = "DELTA COM SRL", adresa = "MUN. TIMISOARA",
            scpTVA = true, mesaj_ScpTVA = "platitor TVA", statusTvaIncasare = false, statusInactivi = true,
            dataInceputSplitTVA = "2018-02-01", statusSplitTVA = true, iban = "RO00BANC0000000040123456"
        };

        // The out parameters follow FillRowFoundTable's column order. The discards skip columns
        // this test does not check.
        ANAF.FillRowFoundTable(firma, out SqlInt32 cui, out SqlString data, out SqlString denumire, out SqlString adresa,
            out SqlBoolean scpTVA, out _, out _, out _, out SqlString mesaj_ScpTVA, out _, out _, out _, out _, out _,
            out SqlBoolean statusTvaIncasare, out _, out _, out _, out _, out SqlBoolean statusInactivi,
            out SqlString dataInceputSplitTVA, out SqlString dataAnulareSplitTVA, out SqlBoolean statusSplitTVA, out SqlString iban);

        Assert.Equal(new SqlInt32(40123456), cui);
        Assert.Equal("2024-03-15", data.Value);
        Assert.Equal("DELTA COM SRL", denumire.Value);
        Assert.Equal("MUN. TIMISOARA", adresa.Value);
        Assert.True(scpTVA.Value);
        Assert.Equal("platitor TVA", mesaj_ScpTVA.Value);
        Assert.False(statusTvaIncasare.Value);
        Assert.True(statusInactivi.Value);
        Assert.Equal("2018-02-01", dataInceputSplitTVA.Value);
        // dataAnulareSplitTVA was left unset in the Found, so the null string is expected to come
        // out as SQL NULL rather than an empty string.
        Assert.True(dataAnulareSplitTVA.IsNull);
        Assert.True(statusSplitTVA.Value);
        Assert.Equal("RO00BANC0000000040123456", iban.Value);
    }
}
