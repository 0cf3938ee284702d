/*
 * A type converter for TreeViewPathSelectorStyle that lets the designer serialize a value as a
 * call to its parameterless constructor. Otherwise it behaves as an expandable object converter,
 * which shows the value's properties.
 */
using System;
using System.ComponentModel;
using System.Globalization;
using System.Windows.Forms;
using System.Windows.Forms.Design;
using System.ComponentModel.Design.Serialization;
using System.Reflection;
using System.Drawing.Design;
using System.Security.Permissions;
namespace SolroRa.EntrySet.Lists
{
  [System.Security.SecuritySafeCritical]
internal sealed class TreeViewPathSelectorStyleConverter : ExpandableObjectConverter
    {
        public override bool CanConvertTo (ITypeDescriptorContext context, Type destinationType)
        {
            if (destinationType == typeof (System.ComponentModel.Design.Serialization.InstanceDescriptor))
                return true;
            return base.CanConvertTo (context, destinationType);
        }

        public override object ConvertTo (ITypeDescriptorContext context, CultureInfo culture, object value, Type destinationType)
        {
            // The value is matched by its full type name. The descriptor is marked incomplete
            // (false), so the serializer also writes the value's individual properties after the
            // constructor call.
            if (destinationType == typeof (System.ComponentModel.Design.Serialization.InstanceDescriptor) && value.GetType().FullName == "SolroRa.EntrySet.Lists.TreeViewPathSelectorStyle")
            {
                return new InstanceDescriptor (typeof (TreeViewPathSelectorStyle).GetConstructor (Type.EmptyTypes), null, false);
            }
            return base.ConvertTo (context, culture, value, destinationType);
        }
    }
}
