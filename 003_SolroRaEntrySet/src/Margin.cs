using System;
using System.Windows.Forms;
using System.ComponentModel;
using System.ComponentModel.Design.Serialization;

namespace SolroRa.EntrySet {
	// Browsable( false ) can be used to hide the top level nodes from the properties
	// window. Since we want them shown as a node of our designer component's
	// nodes we don't want to hide it from the property grid
	[
	Serializable,
	TypeConverter( typeof( ESMarginConverter ) ),
	DesignTimeVisible( false )
	]
	public class Margin {
		private int m_nBottom;
		private int m_nLeft;
		private int m_nRight;
		private int m_nTop;
		private Control m_oParent;

		public Margin() {
		}

		public Margin( Control Parent ) {
			m_oParent = Parent;
		} //Constructor


		/// <summary>
		/// Without a parent, as after the parameterless constructor, values are stored but nothing
		/// repaints until SetParent is called.
		/// </summary>
		internal void Invalidate() {
			if ( m_oParent == null )
				return;
			m_oParent.Invalidate();
		} //Invalidate


		internal void SetParent( Control Parent ) {
			m_oParent = Parent;
		} //SetParent


		//**********************************************************
		// BEGIN Properties

		public int Left {
			get {
				return m_nLeft;
			}
			set {
				// Each setter repaints even when the value is unchanged.
				m_nLeft = value;
				this.Invalidate();
			}
		} //Left ()


		public int Top {
			get {
				return m_nTop;
			}
			set {
				m_nTop = value;
				this.Invalidate();
			}
		} //Top ()


		public int Right {
			get {
				return m_nRight;
			}
			set {
				m_nRight = value;
				this.Invalidate();
			}
		} //Right ()


		public int Bottom {
			get {
				return m_nBottom;
			}
			set {
				m_nBottom = value;
				this.Invalidate();
			}
		} //Bottom ()

		// END Properties
		//**********************************************************
	} //Margin class



	// Handles converting the Margin into an InstanceDescriptor
	// Replaces the ExpandableObjectConverter used by the Margin class
	internal sealed class ESMarginConverter : ExpandableObjectConverter {
		/// <summary>
		/// Reporting InstanceDescriptor support lets the designer write this object into form code.
		/// </summary>
		public override bool CanConvertTo( ITypeDescriptorContext context, Type destinationType ) {
			if ( destinationType == typeof( InstanceDescriptor ) )
				return true;
			return base.CanConvertTo( context, destinationType );
		} //CanConvertTo()


		public override object ConvertTo( ITypeDescriptorContext context, System.Globalization.CultureInfo culture,
		object value, Type destinationType ) {
			// Only a Margin is turned into a constructor call; other targets and types go to the
			// base converter. The descriptor is marked incomplete, so the serializer writes Left,
			// Top, Right and Bottom as separate assignments after new Margin().
			if ( destinationType != typeof( InstanceDescriptor ) || value.GetType().FullName != "SolroRa.EntrySet.Margin" )
				return base.ConvertTo( context, culture, value, destinationType );

			// Converting InstanceDescriptor represented by class Margin into constructor
			// Margin()
			return new InstanceDescriptor( typeof( Margin ).GetConstructor( Type.EmptyTypes ), null, false );
		} //ConvertTo()
	} //ESMarginConverter() class
} //namespace SolroRa.EntrySet
