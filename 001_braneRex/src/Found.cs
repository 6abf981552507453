/*
 * Data contract for one company entry in the register answer: each property is one field of a
 * "found" element, with dates and messages kept as strings and flags as booleans. Because no
 * [DataMember] sets a Name, each contract name is the property name, so these names must match the
 * answer's JSON keys exactly, case included.
 */
using System.Runtime.Serialization;

/// <summary>
/// A CUI found in ANAF's VAT register, as the v4 answer gives it.
/// </summary>
[DataContract]
public class Found
{
    [DataMember]
    public int cui { get; set; }
    /// <summary>
    /// Holds the date the query asked about rather than a register date; the test expects the
    /// requested day to come back here.
    /// </summary>
    [DataMember]
    public string data { get; set; }
    [DataMember]
    public string denumire { get; set; }
    [DataMember]
    public string adresa { get; set; }
    [DataMember]
    public bool scpTVA { get; set; }
    /// <summary>
    /// The date fields are strings, so a missing or empty date in the answer stays null or empty
    /// here and is never parsed.
    /// </summary>
    [DataMember]
    public string data_inceput_ScpTVA { get; set; }
    [DataMember]
    public string data_sfarsit_ScpTVA { get; set; }
    [DataMember]
    public string data_anul_imp_ScpTVA { get; set; }
    [DataMember]
    public string mesaj_ScpTVA { get; set; }
    [DataMember]
    public string dataInceputTvaInc { get; set; }
    [DataMember]
    public string dataSfarsitTvaInc { get; set; }
    [DataMember]
    public string dataActualizareTvaInc { get; set; }
    [DataMember]
    public string dataPublicareTvaInc { get; set; }
    [DataMember]
    public string tipActTvaInc { get; set; }
    [DataMember]
    public bool statusTvaIncasare { get; set; }
    [DataMember]
    public string dataInactivare { get; set; }
    [DataMember]
    public string dataReactivare { get; set; }
    [DataMember]
    public string dataPublicare { get; set; }
    [DataMember]
    public string dataRadiere { get; set; }
    [DataMember]
    public bool statusInactivi { get; set; }
    [DataMember]
    public string dataInceputSplitTVA { get; set; }
    [DataMember]
    public string dataAnulareSplitTVA { get; set; }
    [DataMember]
    public bool statusSplitTVA { get; set; }
    [DataMember]
    public string iban { get; set; }
}
