/*
 * Records a prescription file under an admission by its URL, with doctor, date and description;
 * the class has no navigation properties, so related rows are reached only through the ids.
 */
using System;

namespace SellaLio.Model.Entities
{
    public class emrPrescriptionFile
    {
        public int Id { get; set; }
        public int AdmissionId { get; set; }
        public string HID { get; set; }
        public Nullable<int> DoctorId { get; set; }
        public Nullable<System.DateTime> DateEn { get; set; }
        public string DateFa { get; set; }
        public string FileUrl { get; set; }
        public string Description { get; set; }
    }
}
