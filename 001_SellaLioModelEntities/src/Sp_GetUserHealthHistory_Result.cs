/*
 * Holds one health-history item with its title, an int answer and a description.
 */
namespace SellaLio.Model.Entities
{
    using System;
    
    public class Sp_GetUserHealthHistory_Result
    {
        public int id { get; set; }
        /// <summary>
        /// userId is nullable.
        /// </summary>
        public Nullable<int> userId { get; set; }
        public int itemId { get; set; }
        public string title { get; set; }
        public int answer { get; set; }
        public string descriptipn { get; set; }
    }
}
