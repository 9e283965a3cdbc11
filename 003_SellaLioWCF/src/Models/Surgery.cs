/*
 * Surgery record that makes both Title and the ICD code mandatory.
 */
using System.ComponentModel.DataAnnotations;
using System.Runtime.Serialization;

namespace SellaLio.WCF.Models
{
    [DataContract]
    public class Surgery : EFileSubejct
    {
        /// <summary>
        /// Hides the optional base Title with a required one, while the ICD code becomes required
        /// through the virtual override.
        /// </summary>
        [DataMember(IsRequired = true)]
        [Required(ErrorMessage = "{0}: فیلد الزامی است")]
        public string Title { get; set; }


        [DataMember(IsRequired = true)]
        [Required(ErrorMessage = "{0}: فیلد الزامی است")]
        public override string IcdCode { get; set; }

    }
}
