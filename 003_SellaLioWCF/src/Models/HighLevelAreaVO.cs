/*
 * Data contract that pairs a province with a city, each a DO_CODED_TEXT.
 */
using System.Runtime.Serialization;

namespace SellaLio.WCF.Models
{
    [DataContract]
    public class HighLevelAreaVO
    {
        [DataMember]
        public DO_CODED_TEXT Province { get; set; }

        [DataMember]
        public DO_CODED_TEXT City { get; set; }
    }
}
