/*
 * Has the same shape as the by-id result: a key, its string value, an optional ClinicId and a
 * description.
 */
using System;

namespace SellaLio.Model.Entities
{
    public class Sp_Reserve_GetClinicSettings_Result
    {
        public int Id { get; set; }
        public string Key { get; set; }
        public string Value { get; set; }
        public Nullable<int> ClinicId { get; set; }
        public string Description { get; set; }
    }
}
