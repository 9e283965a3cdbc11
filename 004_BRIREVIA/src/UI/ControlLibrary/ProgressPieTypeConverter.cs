/*
 * Type converter that lets the property grid expand a value into sub-properties.
 */
using System;
using System.ComponentModel;

namespace BRIREVIA.UI.ControlLibrary
{
    class ProgressPieTypeConverter : TypeConverter
    {
        public override bool GetPropertiesSupported(ITypeDescriptorContext context)
        {
            return true;
        }
        public override PropertyDescriptorCollection GetProperties(ITypeDescriptorContext context, object value, Attribute[] attributes)
        {

            // Returns ProgressPie's property descriptors regardless of the given value or
            // attribute filter.
            return TypeDescriptor.GetProperties(typeof(ProgressPie));
        }


    }
}
