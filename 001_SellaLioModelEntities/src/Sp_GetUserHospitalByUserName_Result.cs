/*
 * Holds one hospital with description, icon, reserve link, terminal id and optional priority.
 */
namespace SellaLio.Model.Entities
{
    using System;
    
    public class Sp_GetUserHospitalByUserName_Result
    {
        public int hospitalId { get; set; }
        public string hospitalName { get; set; }
        public string hospitalDescription { get; set; }
        public string hospitalIcon { get; set; }
        public string reserveLink { get; set; }
        /// <summary>
        /// TerminalId is a plain int, so an unset value reads 0.
        /// </summary>
        public int TerminalId { get; set; }
        public Nullable<int> Priority { get; set; }
    }
}
