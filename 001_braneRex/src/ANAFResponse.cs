/*
 * Data contract the JSON reply is read into: a code, a message, the found records and notfound
 * entries as plain objects.
 */
using System.Collections.Generic;
using System.Runtime.Serialization;

[DataContract]
public class ANAFResponse
{
    [DataMember]
    public int cod { get; set; }
    [DataMember]
    public string message { get; set; }
    [DataMember]
    public IList<Found> found { get; set; }
    [DataMember]
    public IList<object> notfound { get; set; }
}
