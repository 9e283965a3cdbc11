/*
 * Lists one clinic with its city and an optional isServiceActive flag, which can be null as well
 * as true or false.
 */
using System;

namespace SellaLio.Model.Entities
{
    public partial class Sp_Reserve_GetServiceClinics_Result
    {
        public int id { get; set; }
        public string title { get; set; }
        public int cityId { get; set; }
        public string cityName { get; set; }
        public Nullable<bool> isServiceActive { get; set; }
    }
}
