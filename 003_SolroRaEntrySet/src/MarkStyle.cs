/*
 * Holds the appearance settings of a mark: its alignment, its color and three tooltip colors. Each
 * property setter stores the value and then raises Invalidate so a listener can repaint.
 * ApplyStyle copies all five values from another instance through those setters, raising
 * Invalidate once per property. MarkStyleConverter lets the designer expand the object in a
 * property grid and serializes it as a call to the parameterless constructor.
 */
using System;
using System.ComponentModel;
using System.ComponentModel.Design.Serialization;
using System.Drawing;
using System.Drawing.Design;
using System.Globalization;
using System.Reflection;
using SolroRa.EntrySet.Design;

namespace SolroRa.EntrySet
{
	[Serializable]
    [TypeConverter(typeof(MarkStyleConverter))]
	[DesignTimeVisible(false)]
	public class MarkStyle
	{
		MarkAlignment m_alignment = MarkAlignment.UpperCorner;
		Color m_color = Color.Blue;
		Color m_TooltipForeColor = Color.Black;
		Color m_TooltipBackColor = Color.LightYellow;
		Color m_TooltipBorderColor = Color.Black;

        public MarkStyle()
        {
        }

        public MarkStyle(MarkAlignment alignment, Color color)
		{
			m_alignment = alignment;
			m_color = color;
		}

		/// <summary>
		/// An empty string leaves the collapsed property-grid row without text, so the values are
		/// seen only by expanding it.
		/// </summary>
		public override string ToString()
		{
			return String.Empty;
		}

		public event EventHandler Invalidate;

		[Description("Gets or sets the mark alignment.")]
		[DefaultValue(MarkAlignment.UpperCorner)]
		public MarkAlignment Alignment
		{
			get { return m_alignment; }
			set
			{
				m_alignment = value;
                // Invalidate fires even when the new value equals the old one; every setter below
                // follows the same pattern.
                if (Invalidate != null)
                {
                    Invalidate(this, EventArgs.Empty);
                }
			}
		}

		[Description("Gets or sets the color of the mark.")]
		[Editor(typeof(ColorUIEditor), typeof(UITypeEditor))]
		public Color Color
		{
			get { return m_color; }
			set
			{
				m_color = value;
                if (Invalidate != null)
                {
                    Invalidate(this, EventArgs.Empty);
                }
			}
		}

        [Editor(typeof(ColorUIEditor), typeof(UITypeEditor))]
        [Description("Gets or sets the color of the tooltip fore color.")]
		public Color TooltipForeColor
		{
			get { return m_TooltipForeColor; }
			set
			{
				m_TooltipForeColor = value;
                if (Invalidate != null)
                {
                    Invalidate(this, EventArgs.Empty);
                }
			}
		}

        [Editor(typeof(ColorUIEditor), typeof(UITypeEditor))]
        [Description("Gets or sets the color of the tooltip fore color.")]
		public Color TooltipBackColor
		{
			get { return m_TooltipBackColor; }
			set
			{
				m_TooltipBackColor = value;
                if (Invalidate != null)
                {
                    Invalidate(this, EventArgs.Empty);
                }
			}
		}

        [Editor(typeof(ColorUIEditor), typeof(UITypeEditor))]
        [Description("Gets or sets the color of the tooltip fore color.")]
		public Color TooltipBorderColor
		{
			get { return m_TooltipBorderColor; }
			set
			{
				m_TooltipBorderColor = value;
                if (Invalidate != null)
                {
                    Invalidate(this, EventArgs.Empty);
                }
			}
		}

        /// <summary>
        /// Five separate assignments mean five Invalidate calls, and a null style throws at the
        /// first read.
        /// </summary>
        internal void ApplyStyle(MarkStyle style)
        {
            Alignment = style.Alignment;
            Color = style.Color;
            TooltipBackColor = style.TooltipBackColor;
            TooltipBorderColor = style.TooltipBorderColor;
            TooltipForeColor = style.TooltipForeColor;
    	}
	}

    internal sealed class MarkStyleConverter : ExpandableObjectConverter
    {
        public override bool CanConvertTo(ITypeDescriptorContext context, Type destinationType)
        {
            if (destinationType == typeof(InstanceDescriptor))
                return true;
            return base.CanConvertTo(context, destinationType);
        }
        public override object ConvertTo(ITypeDescriptorContext context, CultureInfo culture, object value, Type destinationType)
        {
            // Only an exact MarkStyle instance, matched by full type name so subclasses fall
            // through, becomes an InstanceDescriptor; any other request goes to the base
            // converter.
            if (destinationType != typeof(InstanceDescriptor) || value.GetType().FullName != "SolroRa.EntrySet.MarkStyle")
                return base.ConvertTo(context, culture, value, destinationType);
            // The descriptor names the parameterless constructor with no arguments and is marked
            // incomplete, so the serializer must follow it with assignments of the individual
            // properties.
            return new InstanceDescriptor(typeof(MarkStyle).GetConstructor(Type.EmptyTypes), null, false);
        }
    }
}
