/*
 * Plain data holder for one ordered medication report tied to an admission, with date strings,
 * description, dosage, drug name, frequency, route, shape and total count.
 */
using System;

namespace SellaLio.Model.Entities
{
    public class Sp_GetPatientMedicationOrderedReports_Result
    {
        public int id { get; set; }
        public int admissionId { get; set; }
        public string dateEn { get; set; }
        public string dateFa { get; set; }
        public string dercription { get; set; }
        /// <summary>
        /// dosage and longTerm are nullable doubles and totalNumber is a nullable int, so each can
        /// be null instead of 0.
        /// </summary>
        public Nullable<double> dosage { get; set; }
        public string drugGenericName { get; set; }
        public Nullable<int> drugNameCodeId { get; set; }
        public string drugNameTitle { get; set; }
        public Nullable<int> frequencyCodeId { get; set; }
        public string frequencyTitle { get; set; }
        public Nullable<double> longTerm { get; set; }
        public Nullable<int> routeCodeId { get; set; }
        public string routeTitle { get; set; }
        public Nullable<int> shapeCodeId { get; set; }
        public string shapeTitle { get; set; }
        public Nullable<int> totalNumber { get; set; }
    }
}
