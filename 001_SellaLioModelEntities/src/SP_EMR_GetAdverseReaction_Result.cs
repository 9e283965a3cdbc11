/*
 * Row shape for adverse reactions: the reaction and its category, the causative agent and its
 * category, a non-nullable integer severity, and a description.
 */
namespace SellaLio.Model.Entities
{
    public partial class SP_EMR_GetAdverseReaction_Result
    {
        public string Dercription { get; set; }
        public string CausativeAgent { get; set; }
        public string CausativeAgentCategory { get; set; }
        public string ReactionCategory { get; set; }
        public int Severity { get; set; }
        public string Reaction { get; set; }
        public int Id { get; set; }
    }
}
