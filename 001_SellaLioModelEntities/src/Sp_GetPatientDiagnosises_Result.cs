/*
 * Plain data holder for one diagnosis tied to an admission, with code, severity and status, a
 * comment and date strings.
 */
using System;

namespace SellaLio.Model.Entities
{
    public class Sp_GetPatientDiagnosises_Result
    {
        public int id { get; set; }
        public int admissionId { get; set; }
        /// <summary>
        /// diagnosisCodeId, severityOrdinId and statusCodeId are plain ints and read 0 when never
        /// assigned.
        /// </summary>
        public int diagnosisCodeId { get; set; }
        public string diagnosisTitle { get; set; }
        public int severityOrdinId { get; set; }
        public Nullable<int> severityTitle { get; set; }
        public int statusCodeId { get; set; }
        public string statusTitle { get; set; }
        public string comment { get; set; }
        public string dateEn { get; set; }
        public string dateFa { get; set; }
    }
}
