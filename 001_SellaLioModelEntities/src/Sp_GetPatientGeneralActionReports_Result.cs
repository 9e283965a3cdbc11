/*
 * Plain data holder for one general action report tied to an admission, with action name, time
 * taken, and start and end dates.
 */
using System;

namespace SellaLio.Model.Entities
{
    public class Sp_GetPatientGeneralActionReports_Result
    {
        public int id { get; set; }
        public int admissionId { get; set; }
        public string description { get; set; }
        public Nullable<int> actionNameCodeId { get; set; }
        public string actionNameTitle { get; set; }
        public Nullable<int> timeTakenUnitCodeId { get; set; }
        public string timeTakenUnitTitle { get; set; }
        /// <summary>
        /// Nullable float that is paired with timeTakenUnitCodeId; the value alone carries no unit.
        /// </summary>
        public Nullable<float> timeTakenValue { get; set; }
        public string endDateEn { get; set; }
        public string endDateFa { get; set; }
        public string startDateEn { get; set; }
        public string startDateFa { get; set; }
    }
}
