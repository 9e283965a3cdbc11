/*
 * Single gallery image. GalleryId is nullable, so tblGallery may be null.
 */
namespace SellaLio.Model.Entities
{
    using System;
    
    public class tblGalleryImage
    {
        public int Id { get; set; }
        public Nullable<int> GalleryId { get; set; }
        public string Name { get; set; }
        public string ImageUrl { get; set; }
    
        public virtual tblGallery tblGallery { get; set; }
    }
}
