/*
 * Describes one question of a self-report form: its id, form, body text, type, an optional
 * multipleChoice flag and a gravity value.
 */
using System;

namespace SellaLio.Model.Entities
{
    public partial class Sp_Reserve_GetSelfReportFormQuestions_Result
    {
        public int id { get; set; }
        public int formId { get; set; }
        public string formTitle { get; set; }
        public string body { get; set; }
        public int typeId { get; set; }
        public string typeTitle { get; set; }
        public Nullable<bool> multipleChoice { get; set; }
        /// <summary>
        /// A short, so gravity ranges from -32768 to 32767.
        /// </summary>
        public short gravity { get; set; }
    }
}
