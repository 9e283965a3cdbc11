/*
 * Holds one comment on a doctor: doctor and user names, the comment text, a short rating, a date
 * string and the confirmed and denied flags.
 */
namespace SellaLio.Model.Entities
{
    public partial class Sp_Reserve_SearchClinicDoctorComments_Result
    {
        public int id { get; set; }
        public int doctorId { get; set; }
        public string doctorFirstName { get; set; }
        public string doctorLastName { get; set; }
        public int userId { get; set; }
        public string userFirstName { get; set; }
        public string userLastName { get; set; }
        public string comment { get; set; }
        public short rating { get; set; }
        public string date { get; set; }
        /// <summary>
        /// confirmed and denied are separate bools, and nothing here prevents both from being true
        /// or both false.
        /// </summary>
        public bool confirmed { get; set; }
        public bool denied { get; set; }
    }
}
