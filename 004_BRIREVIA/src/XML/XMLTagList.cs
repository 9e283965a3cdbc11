/*
 * An ordered list of XMLTag that hands every IList operation to an inner List. On top of that it
 * adds lookup by tag name, an Add that builds a tag from a name, and rendering of all items in
 * order. Names need not be unique, and the name indexer sees only the first match.
 */
using System.Collections.Generic;

namespace BRIREVIA.XML
{
    public sealed class XMLTagList : IList<XMLTag>
    {
        #region Special Variables
        private IList<XMLTag> _items;
        #endregion
        #region Constructor
        public XMLTagList()
        {
            _items = new List<XMLTag>();
        }
        #endregion
        #region Properties
        /// <summary>
        /// Concatenates each tag's text at the same Level, with each tag ending its own line; an
        /// empty list gives an empty string. A null item throws here.
        /// </summary>
        public string ToString(int Level)
        {
            string xml = string.Empty;
            foreach (XMLTag item in _items)
            {
                xml += item.ToString(Level);
            }
            return xml;
        }
        #endregion
        #region Implemented


        #region IList<XMLTag> Members

        public int IndexOf(XMLTag item)
        {
            return _items.IndexOf(item);
        }

        public void Insert(int index, XMLTag item)
        {
            _items.Insert(index, item);
        }

        public void RemoveAt(int index)
        {
            _items.RemoveAt(index);
        }
        /// <summary>
        /// Get returns the first tag whose Name equals name by ordinal comparison, or null if there
        /// is none. Set replaces only that first match and does nothing when none exists, so it
        /// never adds a tag.
        /// </summary>
        public XMLTag this[string name]
        {
            get
            {
                foreach (XMLTag tag in _items)
                    if (tag.Name == name)
                        return tag;
                return null;
            }
            set
            {
                for (int index = 0; index < _items.Count; index++)
                    if (_items[index].Name == name)
                    {
                        _items[index] = value;
                        return;
                    }
            }
        }

        public XMLTag this[int index]
        {
            get
            {
                return _items[index];
            }
            set
            {
                _items[index] = value;
            }
        }

        #endregion

        #region ICollection<XMLTag> Members

        public void Add(XMLTag item)
        {
            _items.Add(item);
        }
        /// <summary>
        /// The new tag has no value, attributes or children, so it renders as a self-closing tag
        /// until it is filled.
        /// </summary>
        public void Add(string name)
        {
            Add(new XMLTag(name));
        }
        public void Clear()
        {
            _items.Clear();
        }

        public bool Contains(XMLTag item)
        {
            return _items.Contains(item);
        }

        public void CopyTo(XMLTag[] array, int arrayIndex)
        {
            _items.CopyTo(array, arrayIndex);
        }

        public int Count
        {
            get { return _items.Count; }
        }

        public bool IsReadOnly
        {
            // The inner List reports false, so the list is always writable.
            get { return _items.IsReadOnly; }
        }

        public bool Remove(XMLTag item)
        {
            return _items.Remove(item);
        }

        #endregion

        #region IEnumerable<XMLTag> Members

        public IEnumerator<XMLTag> GetEnumerator()
        {
            return _items.GetEnumerator();
        }

        #endregion

        #region IEnumerable Members

        /// <summary>
        /// Non-generic enumeration goes through the generic enumerator, so both walk the same inner
        /// list.
        /// </summary>
        System.Collections.IEnumerator System.Collections.IEnumerable.GetEnumerator()
        {
            return GetEnumerator();
        }

        #endregion
        #endregion
    }
}
