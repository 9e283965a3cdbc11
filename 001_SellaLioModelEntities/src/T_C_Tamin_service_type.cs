/*
 * Carries five string fields for a srvType row; every value, including statusstDate, stays
 * unparsed text.
 */
namespace SellaLio.Model.Entities
{
    public class T_C_Tamin_service_type
    {
        public string srvType { get; set; }
        public string srvTypeDes { get; set; }
        public string status { get; set; }
        public string statusstDate { get; set; }
        public string custType { get; set; }
    }
}
