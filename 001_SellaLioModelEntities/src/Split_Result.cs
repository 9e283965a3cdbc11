/*
 * Row shape pairing each DATA string with a nullable Row number.
 */
namespace SellaLio.Model.Entities
{
    using System;
    
    public partial class Split_Result
    {
        public Nullable<int> Row { get; set; }
        public string DATA { get; set; }
    }
}
