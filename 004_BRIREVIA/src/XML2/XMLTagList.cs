namespace BRIREVIA.XML2
{
    using System.Collections.Generic;

    /// <summary>
    /// The child tags of an XMLTag, rendered one after another in order.
    /// </summary>
    public sealed class XMLTagList : List<XMLTag>
    {
        public override string ToString()
        {
            string tags = string.Empty;
            foreach (XMLTag tag in this)
                tags += tag.ToString();
            return tags;
        }
    }
}
