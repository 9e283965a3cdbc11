namespace SellaLio.Model.Entities
{
    /// <summary>
    /// One speciality row, with id, title and description only.
    /// </summary>
    public class Sp_Reserve_GetClinicSpecialities_Result
    {
        /// <summary>
        /// شماره تخصص
        /// </summary>
        public int id { get; set; }

        /// <summary>
        /// عنوان تخصص
        /// </summary>
        public string title { get; set; }

        /// <summary>
        /// توضیحات تخصص
        /// </summary>
        public string description { get; set; }
    }
}
