/*
 * Holds one key/value setting record; ClinicId is nullable, so a record may carry no clinic.
 */
using System;

namespace SellaLio.Model.Entities
{
    public class Sp_Reserve_GetClinicSettingById_Result
    {
        public int Id { get; set; }
        public string Key { get; set; }
        public string Value { get; set; }
        public Nullable<int> ClinicId { get; set; }
        public string Description { get; set; }
    }
}
