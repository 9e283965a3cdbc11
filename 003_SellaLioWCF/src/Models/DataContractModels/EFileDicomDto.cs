/*
 * Adds a required collection of DICOM file URLs to the shared e-file subject fields.
 */
using System.Collections.Generic;
using System.ComponentModel.DataAnnotations;
using System.Runtime.Serialization;

namespace SellaLio.WCF.Models.DataContractModels
{
    public class EFileDicomDto : EFileSubejct
    {
        /// <summary>
        /// Required rejects only a null collection; an empty one passes validation.
        /// </summary>
        [DataMember(IsRequired = true)]
        [Required(ErrorMessage = "{0}: فیلد الزامی است")]
        public ICollection<DicomFile> DicomFiles { get; set; }
    }
}
