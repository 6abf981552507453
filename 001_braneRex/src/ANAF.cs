/*
 * Queries a remote service for a list of CUI codes on one date and returns the records it reports
 * as found. A second method spreads one such record over SqlTypes out parameters, one per column.
 * GETInformationFromANAF builds a JSON array by hand, posts it through lorsadexRestClient, reads
 * the reply as ANAFResponse and copies its found list. Each object it returns is meant to go to
 * FillRowFoundTable, which casts it back to Found.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.Data.SqlTypes;
using System.IO;
using System.Runtime.Serialization.Json;
using System.Text;
using lorsadexANAFIntegration2020.net.ERP_2020;

public static class ANAF
{
    public static IEnumerable GETInformationFromANAF(string sListaCUI, DateTime DataVerificare)
    {
        List<Found> result = new List<Found>();
        // Entries are not trimmed, so a space after a comma is carried into the JSON unchanged.
        string[] Lcui = sListaCUI.Split(',');
        

        string jsonWithCUIs;

        if (Lcui.Length != 0)
        {          
            string sData = DataVerificare.ToString("yyyy-MM-dd");
            jsonWithCUIs = "";
            foreach (string sCUI in Lcui)
            {
                // The CUI ({1}) goes in unquoted and the date ({0}) quoted; for "123,456" and 1
                // Sep 2019 this gives {'cui': 123, 'data':'2019-09-01'},{'cui': 456,
                // 'data':'2019-09-01'}, with a trailing comma.
                jsonWithCUIs = jsonWithCUIs + string.Format("{{'cui': {1}, 'data':'{0}'}}", sData, sCUI) + ",";

            }

            //ATENIE: trunchez ultima virgula .... from  "[{cui:123,data:2019-09-01},{cui:321,data:2019-09-01},]" to "[{cui:123,data:2019-09-01},{cui:123,data:2019-09-01}]"
            jsonWithCUIs = jsonWithCUIs.Replace("'", "\"");
            jsonWithCUIs = jsonWithCUIs.Substring(0, jsonWithCUIs.Length - 1);
            jsonWithCUIs = "[" + jsonWithCUIs + "]";


            var lorsadexRest = new lorsadexRestClient();
            // The ANAF_TVA_URL environment variable, when set, overrides the built-in endpoint.
            lorsadexRest.EndPoint = Environment.GetEnvironmentVariable("ANAF_TVA_URL") ?? "https://webservicesp.anaf.ro/PlatitorTvaRest/api/v4/ws/tva";
            lorsadexRest.Method = HttpVerb.POST;
            lorsadexRest.PostData = jsonWithCUIs;
            string responseLORSADEXRest = lorsadexRest.MakeRequest();

         

            // The reply is encoded as UTF-16, which the JSON serializer's reader detects and
            // accepts.
            var stream1 = new MemoryStream(Encoding.Unicode.GetBytes(responseLORSADEXRest));

            using (stream1)
            {

                DataContractJsonSerializer ser = new DataContractJsonSerializer(typeof(ANAFResponse));
                var data = (ANAFResponse)ser.ReadObject(stream1);

                // A reply with no found list adds nothing, so the result stays empty instead of
                // throwing.
                foreach (var gasit in data.found ?? new List<Found>())
                {
                    result.Add(gasit);
                }
            }

        }

   
        return result;

    }

    public static void FillRowFoundTable(object resultObj, out SqlInt32 cui, out SqlString data, out SqlString denumire,
        out SqlString adresa, out SqlBoolean scpTVA,
        out SqlString data_inceput_ScpTVA, out SqlString data_sfarsit_ScpTVA, out SqlString data_anul_imp_ScpTVA,
        out SqlString mesaj_ScpTVA,
        out SqlString dataInceputTvaInc, out SqlString dataSfarsitTvaInc, out SqlString dataActualizareTvaInc,
        out SqlString dataPublicareTvaInc, out SqlString tipActTvaInc, out SqlBoolean statusTvaIncasare,
        out SqlString dataInactivare, out SqlString dataReactivare, out SqlString dataPublicare, out SqlString dataRadiere, out SqlBoolean statusInactivi,
        out SqlString dataInceputSplitTVA, out SqlString dataAnulareSplitTVA, out SqlBoolean statusSplitTVA, out SqlString iban)
    {
       
        // Throws InvalidCastException if the item is not a Found.
        Found fResult = (Found)resultObj;

        // Numeric and boolean fields pass through their string form; a bool prints as "True" or
        // "False", which SqlBoolean.Parse accepts. String fields convert implicitly, and a null
        // string becomes SqlString.Null.
        cui = SqlInt32.Parse(fResult.cui.ToString());
        data = fResult.data;
        denumire = fResult.denumire;
        adresa = fResult.adresa;
        scpTVA = SqlBoolean.Parse(fResult.scpTVA.ToString());
        data_inceput_ScpTVA = fResult.data_inceput_ScpTVA;
        data_sfarsit_ScpTVA = fResult.data_sfarsit_ScpTVA;
        data_anul_imp_ScpTVA = fResult.data_anul_imp_ScpTVA;
        mesaj_ScpTVA = fResult.mesaj_ScpTVA;
        dataInceputTvaInc = fResult.dataInceputTvaInc;
        dataSfarsitTvaInc = fResult.dataSfarsitTvaInc;
        dataActualizareTvaInc = fResult.dataActualizareTvaInc;
        dataPublicareTvaInc = fResult.dataPublicareTvaInc;
        tipActTvaInc = fResult.tipActTvaInc;
        statusTvaIncasare = SqlBoolean.Parse(fResult.statusTvaIncasare.ToString());
        dataInactivare = fResult.dataInactivare;
        dataReactivare = fResult.dataReactivare;
        dataPublicare = fResult.dataPublicare;
        dataRadiere = fResult.dataRadiere;
        statusInactivi = SqlBoolean.Parse(fResult.statusInactivi.ToString());
        dataInceputSplitTVA = fResult.dataInceputSplitTVA;
        dataAnulareSplitTVA = fResult.dataAnulareSplitTVA;
        statusSplitTVA = SqlBoolean.Parse(fResult.statusSplitTVA.ToString());
        iban = fResult.iban;

    }

}
