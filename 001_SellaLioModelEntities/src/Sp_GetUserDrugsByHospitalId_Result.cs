/*
 * Holds one drug line with an optional count, doctor, hospital and subject ids, and a string
 * subject date.
 */
namespace SellaLio.Model.Entities
{
    using System;
    
    public class Sp_GetUserDrugsByHospitalId_Result
    {
        public string Name { get; set; }
        public Nullable<int> drugCount { get; set; }
        public string doctorFullName { get; set; }
        public int doctorId { get; set; }
        public int hospitalId { get; set; }
        public string subjectDate { get; set; }
        public int subjectId { get; set; }
    }
}
