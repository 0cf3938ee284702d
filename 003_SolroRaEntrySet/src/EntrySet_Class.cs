/*
 * Public enums that set the appearance and focus handling of the controls. Inside this namespace,
 * BorderStyle means the enum declared here, not the Windows Forms type of that name. A type in the
 * enclosing namespace takes precedence over one brought in by a using directive.
 */
using System.Windows.Forms;
using System;
using SolroRa.EntrySet.Common;
using SolroRa.EntrySet;

namespace SolroRa.EntrySet
{
/*********************************** Enums ************************************/

	[Serializable]
	public enum BorderStyle
	{
		None,
		Solid,
		Dot,
		Double
	}

	[Serializable]
	public enum FillStyle
	{
		Flat,
		VerticalFading,
		HorizontalFading,
		DiagonalBackward,
		DiagonalForward,
		VistaFading,
		VerticalFading2,
		VerticalFading3,
		Solid,
		Simple,
		Office,
		Gradient
	}

	/// <summary>
	/// Powers of two, so behaviors combine. For example, SelectAll | MoveLast is 20. No member is
	/// 0.
	/// </summary>
	[Flags]
	public enum FocusBehavior
	{
		DeleteAll = 1,
		DeleteAllRestore = 2,
		SelectAll = 4,
		MoveFirst = 8,
		MoveLast = 16
	}

	[Serializable]
	public enum Shadow
	{
		Left,
		Top,
		TopLeft,
		Right,
		Bottom,
		BottomRight,
		Full,
		None
	}

	[Serializable]
	public enum Shape
	{
		Classic,
		Rounded,
		Vista,
		Chamfered
	}

	public enum Theme
	{
		Classic,
		Vista
	}

	/// <summary>
	/// This enum and the two below start at 1. So 0, the value of an unset field, matches no named
	/// member.
	/// </summary>
	[Serializable]
	public enum UnderlineStyle
	{
		Solid = 1,
		Dot = 2,
		Dash = 3,
		Tilde = 4
	}

	public enum MarkAlignment
	{
		UpperCorner = 1,
		Strip = 2,
		LowerCorner = 3
	}

	public enum BorderWidth
	{
		Thin = 1,
		Medium = 2,
		Thick = 3
	}

/********************************* Structs ************************************/

/********************************* Delegates **********************************/

/********************************** Class *************************************/

/********************************* Interfaces *********************************/
}
