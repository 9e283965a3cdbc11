/*
 * Models XML attributes as name/value pairs in a list whose ToString concatenates each pair's
 * rendering into attribute text. Every IList member delegates to an inner List. Because each pair
 * renders with a leading space, the result can follow a tag name directly; for example, pairs (a,
 * 1) and (b, x<y) give ` a="1" b="x&lt;y"`.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Security;
using System.Security.Policy;

namespace BRIREVIA.XML
{
    public sealed class XMLTagPropertyList : IList<XMLTagProperty>
    {
        /// <summary>
        /// A plain List, so IsReadOnly reports false and indexer misses throw as List does.
        /// </summary>
        IList<XMLTagProperty> _items;
        public XMLTagPropertyList()
        {
            _items = new List<XMLTagProperty>();
        }
        /// <summary>
        /// An empty list yields an empty string.
        /// </summary>
        public override string ToString()
        {
            string result = string.Empty;
            foreach (XMLTagProperty item in _items) 
                result += item.ToString();
            return result;
        }

        #region IList<XMLTagProperty> Members

        public int IndexOf(XMLTagProperty item)
        {
            return _items.IndexOf(item);
        }

        public void Insert(int index, XMLTagProperty item)
        {
            _items.Insert(index, item);
        }

        public void RemoveAt(int index)
        {
            _items.RemoveAt(index);
        }

        public XMLTagProperty this[int index]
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

        #region ICollection<XMLTagProperty> Members

        public void Add(XMLTagProperty item)
        {
            _items.Add(item);
        }
        /// <summary>
        /// Convenience overload that wraps the pair in a new XMLTagProperty before adding it.
        /// </summary>
        public void Add(string name,string value)
        {
            Add(new XMLTagProperty(name, value));
        }


        public void Clear()
        {
            _items.Clear();
        }

        /// <summary>
        /// XMLTagProperty does not override Equals, so this, IndexOf and Remove match by reference;
        /// two pairs with equal name and value are different items.
        /// </summary>
        public bool Contains(XMLTagProperty item)
        {
            return _items.Contains(item);
        }

        public void CopyTo(XMLTagProperty[] array, int arrayIndex)
        {
            _items.CopyTo(array, arrayIndex);
        }

        public int Count
        {
            get { return _items.Count; }
        }

        public bool IsReadOnly
        {
            get { return _items.IsReadOnly; }
        }

        public bool Remove(XMLTagProperty item)
        {
            return _items.Remove(item);
        }

        #endregion

        #region IEnumerable<XMLTagProperty> Members

        public IEnumerator<XMLTagProperty> GetEnumerator()
        {
            return _items.GetEnumerator();
        }

        #endregion

        #region IEnumerable Members

        System.Collections.IEnumerator System.Collections.IEnumerable.GetEnumerator()
        {
            return GetEnumerator();
        }

        #endregion
    }
    /// <summary>
    /// One attribute pair. For name id and value a"b, ToString gives ` id="a&amp;quot;b"`.
    /// </summary>
    public sealed class XMLTagProperty 
    {
        string _name, _value;
        public XMLTagProperty()
        {
            // Both fields start empty, so a default instance renders as an empty-named attribute
            // rather than failing.
            _name = _value = string.Empty;
        }
        /// <summary>
        /// Chains to the default constructor and then overwrites both fields with the given values.
        /// </summary>
        public XMLTagProperty(string name,string value):this()
        {
            _name = name;
            _value = value;
        }
        public override string ToString()
        {
            // The name is written verbatim; quotes, ampersands and angle brackets in the value are
            // escaped.
            return string.Format(" {0}=\"{1}\"", _name, SecurityElement.Escape(_value));
        }
        #region Properties
        [Description(""), Category("RALVIRA"), Browsable(true)]
        public string Name
        {
            get { return _name; }
            set { _name = value; }
        }

        [Browsable(true), Category("RALVIRA"), Description("")]
        public string Value
        {
            get { return _value; }
            set { _value = value; }
        } 
        #endregion
    }
}
