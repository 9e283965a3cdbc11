/*
 * Plain data holder for one package with pricing, credit, availability window and score-purchase
 * values, all as public get/set properties.
 */
using System;

namespace SellaLio.Model.Entities
{
    public class Sp_GetPackages_Result
    {
        public int id { get; set; }
        public string title { get; set; }
        /// <summary>
        /// price and credit are long, so they hold values beyond the int limit of 2,147,483,647.
        /// </summary>
        public long price { get; set; }
        public long credit { get; set; }
        public string summary { get; set; }
        public string description { get; set; }
        public string imagePath { get; set; }
        public Nullable<bool> alwaysUsable { get; set; }
        public string usableFrom { get; set; }
        public string usableTo { get; set; }
        public bool active { get; set; }
        public Nullable<bool> purchasableByScore { get; set; }
        public int scoreAmount { get; set; }
    }
}
