/*
 * Plain data holder for one drug treatment report tied to an admission, with dosage, drug name,
 * frequency, route, shape, counts, and start and end dates as En and Fa strings.
 */
using System;

namespace SellaLio.Model.Entities
{
    public class Sp_GetPatientDrugTreatmentReports_Result
    {
        public int id { get; set; }
        public int admissionId { get; set; }
        public string description { get; set; }
        /// <summary>
        /// dosage and dosageTotal are separate nullable doubles; nothing here derives one from the
        /// other or from totalNumber.
        /// </summary>
        public Nullable<double> dosage { get; set; }
        public Nullable<double> dosageTotal { get; set; }
        public string drugGenericName { get; set; }
        public Nullable<int> drugNameCodeId { get; set; }
        public string drugNameTitle { get; set; }
        public Nullable<int> frequnecyCodeId { get; set; }
        public string frequnecyTitle { get; set; }
        public Nullable<double> longTerm { get; set; }
        public Nullable<int> routeCodeId { get; set; }
        public string routeTitle { get; set; }
        public Nullable<int> shapeCodeId { get; set; }
        public string shapeTitle { get; set; }
        public Nullable<int> totalNumber { get; set; }
        public string useStartDateEn { get; set; }
        public string useStartDateFa { get; set; }
        public string useEndDateEn { get; set; }
        public string useEndDateFa { get; set; }
    }
}
