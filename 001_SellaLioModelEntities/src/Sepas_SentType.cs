/*
 * Lookup of send types, each with a title, a Url and an IsWinService flag; it gathers the
 * Sepas_Sent and Sepas_BlackList rows that point at it.
 */
namespace SellaLio.Model.Entities
{
    using System.Collections.Generic;
    
    public partial class Sepas_SentType
    {
        public Sepas_SentType()
        {
            this.Sepas_BlackList = new HashSet<Sepas_BlackList>();
            this.Sepas_Sent = new HashSet<Sepas_Sent>();
        }
    
        /// <summary>
        /// Being a byte, this key allows at most 256 distinct send types.
        /// </summary>
        public byte Id { get; set; }
        public string Title { get; set; }
        public string Url { get; set; }
        public bool IsWinService { get; set; }
    
        public virtual ICollection<Sepas_BlackList> Sepas_BlackList { get; set; }
        public virtual ICollection<Sepas_Sent> Sepas_Sent { get; set; }
    }
}
