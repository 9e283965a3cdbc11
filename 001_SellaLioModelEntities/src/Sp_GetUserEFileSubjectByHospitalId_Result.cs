/*
 * Holds one subject summary with an optional doctor id, doctor name, string date, title and
 * hospital id.
 */
namespace SellaLio.Model.Entities
{
    using System;
    
    public class Sp_GetUserEFileSubjectByHospitalId_Result
    {
        public int Id { get; set; }
        public Nullable<int> doctorId { get; set; }
        public string doctorFullName { get; set; }
        public string subjectDate { get; set; }
        public string subjectTitle { get; set; }
        public int hospitalId { get; set; }
    }
}
