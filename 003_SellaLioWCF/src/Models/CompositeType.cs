/*
 * Data contract that carries one serialized string value.
 */
using System.Runtime.Serialization;

namespace SellaLio.WCF.Models
{
    [DataContract]
    public class CompositeType
    {
        [DataMember]
        public string StringValue { get; set; }
    }
}
