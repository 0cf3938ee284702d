/*
 * Controls that paint one of several numbered faces into an off-screen image and cross-fade
 * between faces, plus a bottom-docked resize grip and rounded fill helpers. MultiFaceControl
 * registers with VisualManager to reload its look. StartTransition records the old and new face
 * and starts a TimingManager timer that calls Refresh on the UI thread. Each OnPaint renders the
 * previous and current face through the virtual OnPaintFace, blends them by the timing progress,
 * keeps the result as CurrentImage and draws it. A child MultiFaceControl takes its background
 * from the slice of its parent's CurrentImage under its bounds, when that image exists and matches
 * the parent's size.
 */
using System;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Drawing.Imaging;
using System.Windows.Forms;
using SolroRa.EntrySet.Win32;
using System.ComponentModel;
using System.Security;
using System.Security.Permissions;

namespace SolroRa.EntrySet.Common
{
	#region ExtendedControl
	[ToolboxItem(false), SecuritySafeCritical, DesignTimeVisible(false)]
	internal class MultiFaceControl : BaseControl
	{
		private delegate void VoidDelegate();
		bool m_appearanceLoaded;
		Image m_backgroundImage;
		/// <summary>
		/// m_currentFace is the face reached at the end of a transition, and m_previousFace is the
		/// face it fades from. m_previousFace stays -1 until the first StartTransition.
		/// </summary>
		protected int m_currentFace;
		Image m_currentImage;
		protected int m_previousFace;

		public MultiFaceControl()
			: base()
		{
			m_currentImage = null;
			m_currentFace = 0;
			m_previousFace = -1;
			m_appearanceLoaded = false;

			SetStyle(ControlStyles.AllPaintingInWmPaint, true);
			SetStyle(ControlStyles.SupportsTransparentBackColor, true);
			SetStyle(ControlStyles.UserPaint, true);
			SetStyle(ControlStyles.ResizeRedraw | ControlStyles.DoubleBuffer, true);
			BackColor = Color.Transparent;

			VisualManager.Instance.RegisterVisualChangeHandler(new SimpleDelegate(OnReloadAppearance));
			VisualManager.Instance.RegisterVisualChangeFinishedHandler(new SimpleDelegate(OnVisualChangeFinished));
		}

		protected override void Dispose(bool disposing)
		{
			// Pairs with the two registrations made in the constructor.
			VisualManager.Instance.UnregisterVisualChangeHandler(new SimpleDelegate(OnReloadAppearance));
			VisualManager.Instance.UnregisterVisualChangeFinishedHandler(new SimpleDelegate(OnVisualChangeFinished));

			base.Dispose(disposing);
		}

		protected void StartTransition(int finalFace)
		{
			StartTransition(finalFace, VisualManager.Instance.TransitionTime);
		}

		protected void StartTransition(int finalFace, int duration)
		{
			// Timing state is kept per control instance. The face fields change under the lock on
			// it, together with the timer restart.
			TimingData data = TimingManager.Instance.Data[this];
			lock (data)
			{
				m_previousFace = m_currentFace;
				data.InitTiming(RefreshingProc, duration, 40);
				m_currentFace = finalFace;
			}
		}

		/// <summary>
		/// Changes the target face without restarting the timer. OnPaint still chooses between
		/// m_previousFace and m_currentFace by the current timing progress.
		/// </summary>
		protected void SetFaceIndex(int faceIndex)
		{
			m_currentFace = faceIndex;
			Invalidate();
		}

		void RefreshingProc(TimingData sender, TimingEventArgs a)
		{
			// Invoke moves Refresh onto the UI thread. Any exception, such as Invoke failing
			// because no window handle exists, is swallowed so the timer callback never throws.
			try
			{
				this.Invoke(new VoidDelegate(this.Refresh));
			}
			catch
			{
			}
		}
		/// <summary>
		/// Starts from a copy of the cached background when its size matches, otherwise from a
		/// blank bitmap with the background drawn at the top-left. OnPaintFace then draws the face
		/// on top. The caller owns the returned image and must dispose it.
		/// </summary>
		private Image GetFaceImage(int faceIndex)
		{
			Image img; Graphics gr;
			if (m_backgroundImage != null && m_backgroundImage.Size == Size)
			{
				img = (Image)m_backgroundImage.Clone();
				gr = Graphics.FromImage(img);
			}
			else
			{
				img = new Bitmap(Width, Height);
				gr = Graphics.FromImage(img);
				if (m_backgroundImage != null)
					gr.DrawImage(m_backgroundImage, new Point(0, 0));
			}

			OnPaintFace(new PaintEventArgs(gr, new Rectangle(0, 0, Width, Height)), faceIndex);
			gr.Dispose();
			return img;
		}


		protected virtual void OnReloadAppearance()
		{
			Invalidate();
		}

		protected virtual void OnVisualChangeFinished()
		{
			// Caches the finished face so children copying CurrentImage see the new look. A zero
			// width or height is skipped because a Bitmap cannot be created with that size.
			if (Width > 0 && Height > 0)
				m_currentImage = GetFaceImage(m_currentFace);
		}



		protected override void OnParentChanged(EventArgs e)
		{
			// Together with the same check in OnPaint, OnReloadAppearance runs once on whichever
			// comes first: the first parent change or the first paint.
			if (!m_appearanceLoaded)
			{
				OnReloadAppearance();
				m_appearanceLoaded = true;
			}
			base.OnParentChanged(e);
		}

		/// <summary>
		/// Paints nothing to the screen. It rebuilds m_backgroundImage, which GetFaceImage uses as
		/// the base of every face image.
		/// </summary>
		protected override void OnPaintBackground(PaintEventArgs pevent)
		{
			if (Width == 0 || Height == 0) return;

			if (m_backgroundImage != null)
			{
				m_backgroundImage.Dispose();
				m_backgroundImage = null;
			}

			// Bounds is in the parent's client coordinates, so the matching part of the parent's
			// last rendered image lies under this control and shows through it.
			if (Parent is MultiFaceControl && ((MultiFaceControl)Parent).CurrentImage != null && ((MultiFaceControl)Parent).CurrentImage.Size == Parent.Size)
			{
				Image img = ((MultiFaceControl)Parent).CurrentImage;
				// A direct Clone only works when Bounds lies wholly inside the parent image. For
				// example, a 20x10 control at (10,5) in a 100x50 parent is cloned directly. A
				// control that sticks out past an edge is copied with DrawImage instead, and the
				// part outside stays empty.
				if (img is Bitmap)
					if (new Rectangle(new Point(0, 0), img.Size).Contains(Bounds))
					{
						m_backgroundImage = ((Bitmap)img).Clone(Bounds, img.PixelFormat);
						return;
					}
				m_backgroundImage = new Bitmap(Width, Height);
				Graphics g2 = Graphics.FromImage(m_backgroundImage);
				g2.DrawImage(img, new Rectangle(0, 0, Width, Height), Bounds, GraphicsUnit.Pixel);
				g2.Dispose();
				return;
			}

			// With no usable parent image, the base class paints the normal background into the
			// off-screen bitmap rather than onto the screen.
			m_backgroundImage = new Bitmap(Width, Height);
			Graphics g = Graphics.FromImage(m_backgroundImage);
			base.OnPaintBackground(new PaintEventArgs(g, new Rectangle(0, 0, Width, Height)));
			g.Dispose();
		}


		/// <summary>
		/// Override point for derived controls. It gets a Graphics over a full-size image and the
		/// index of the face to draw. This base version draws nothing.
		/// </summary>
		protected virtual void OnPaintFace(PaintEventArgs e, int faceIndex)
		{
		}

		protected override void OnPaint(PaintEventArgs e)
		{
			if (!m_appearanceLoaded)
			{
				OnReloadAppearance();
				m_appearanceLoaded = true;
			}
			base.OnPaint(e);

			// The image from the last paint is dropped on every paint, so CurrentImage always
			// reflects the latest frame.
			if (m_currentImage != null)
				m_currentImage.Dispose();

			m_currentImage = null;
			if (Width == 0 || Height == 0) return;

			// A progress of 0 shows only the previous face, 1 shows only the current face, and
			// values in between blend the two. Before any transition, index -1 is what OnPaintFace
			// receives when progress is 0.
			float progress = TimingManager.Instance.Data[this].GetProgress();
			if (progress == 0.0f)
				m_currentImage = GetFaceImage(m_previousFace);
			else if (progress == 1.0f)
				m_currentImage = GetFaceImage(m_currentFace);
			else
			{
				Image start = GetFaceImage(m_previousFace);
				Image newFace = GetFaceImage(m_currentFace);
				Graphics gr = Graphics.FromImage(start);
				Rectangle rect = new Rectangle(0, 0, Width, Height);
				// The fourth row scales the new face's alpha by progress, so drawing it over the
				// old face gives a cross-fade. At progress 0.25 the new face is laid over the old
				// one at a quarter opacity.
				float[][] matrixValues =
				{
					new float[] {1, 0, 0, 0, 0},   // scalings
					new float[] {0, 1, 0, 0, 0},
					new float[] {0, 0, 1, 0, 0},
					new float[] {0, 0, 0, progress, 0},   // opacity, transparency level
					new float[] {0, 0, 0, 0, 1}
				};
				ImageAttributes att = new ImageAttributes();
				att.SetColorMatrix(new ColorMatrix(matrixValues), ColorMatrixFlag.Default, ColorAdjustType.Bitmap);
				gr.DrawImage(newFace, rect, rect.X, rect.Y, rect.Width, rect.Height, GraphicsUnit.Pixel, att);
				newFace.Dispose();
				gr.Dispose();
				m_currentImage = start;
			}
			// The result stays in m_currentImage so children can copy it as their background.
			e.Graphics.DrawImage(m_currentImage, new Point(0, 0));
		}

		protected Image CurrentImage { get { return m_currentImage; } }
		protected int CurrentFace { get { return m_currentFace; } }
	}
	#endregion

	#region OfficeResizingControl
	/// <summary>
	/// Bottom-docked strip that draws a fill, a grip image at its right end and its Text. Dragging
	/// the square at its right end resizes the parent.
	/// </summary>
	[ToolboxItem(false), SecuritySafeCritical, DesignTimeVisible(false)]
	internal class OfficeResizingControl : MultiFaceControl
	{
		private Point m_LastPoint = Point.Empty;
		private object m_fill;
		private Image m_imgRight;
		private bool m_isResizing;

		private Point m_mouseDownScrPnt;
		private Size m_originalSize;

		public OfficeResizingControl()
			: base()
		{
			Dock = DockStyle.Bottom;
			m_isResizing = false;
			SetStyle(ControlStyles.ResizeRedraw, true);
		}

		protected override void OnReloadAppearance()
		{
			base.OnReloadAppearance();
			// OnPaint relies on these being set. This OnPaint does not call the base one, so they
			// are first loaded by the base OnParentChanged when the control gets a parent.
			m_fill = VisualManager.Instance.GetFill(FillTarget.ResizingControl);
			m_imgRight = VisualManager.Instance.GetImage(ImageTarget.ResizingControlGrip);
		}

		/// <summary>
		/// The fill drawn in OnPaint covers the whole client area, so no background is painted.
		/// </summary>
		protected override void OnPaintBackground(PaintEventArgs pevent)
		{
		}
		protected override void OnPaint(PaintEventArgs e)
		{
			Graphics gr = e.Graphics;
			DrawUtils.DrawFillObject(gr, m_fill, ClientRectangle);
			gr.DrawImage(m_imgRight, ClientRectangle.Right - m_imgRight.Width, ClientRectangle.Top);

			Font f = new Font(FontFamily.GenericSansSerif, 6.25f);
			CharacterFormat format = new CharacterFormat(f, Brushes.Black);
			ParagraphFormat p = new ParagraphFormat(ParagraphAlignment.Left, ParagraphVerticalAlignment.Center, false, true, StringTrimming.EllipsisCharacter, Brushes.Transparent);
			// Text is kept 2 pixels inside the strip and stops short of the grip. With a width of
			// 200 and an 11-pixel grip, the text rectangle starts at (2,2) and is 185 pixels wide.
			StringDrawUtils.GetInstance().DrawStringInRectangle(gr, Text, new Rectangle(2, 2, ClientRectangle.Right - m_imgRight.Width - 4, Height - 4), format, p);
			f = null;
		}

		protected override void OnMouseDown(MouseEventArgs e)
		{
			base.OnMouseDown(e);
			if (Parent == null) return;
			Point mousePoint = new Point(e.X, e.Y);
			if (e.Button == MouseButtons.Left)
				if (ActiveRect.Contains(mousePoint))
				{
					// Screen coordinates are stored because the strip moves with the parent's
					// bottom edge while resizing. Local coordinates would shift under the pointer.
					m_mouseDownScrPnt = PointToScreen(mousePoint);
					m_originalSize = Parent.Size;
					m_isResizing = true;
				}

		}

		protected override void OnMouseMove(MouseEventArgs e)
		{
			base.OnMouseMove(e);
			if (Parent == null) return;
			Point mousePoint = new Point(e.X, e.Y);
			// Repeated move events at the same point are ignored.
			if (mousePoint.X - m_LastPoint.X == 0 && mousePoint.Y - m_LastPoint.Y == 0) return;
			m_LastPoint = mousePoint;
			if (ActiveRect.Contains(mousePoint))
				Cursor = Cursors.SizeNWSE;
			else
				Cursor = Cursors.Default;
			// The new parent size is the size at mouse-down plus the pointer's movement measured
			// on screen. It is only applied while the left button is held and a drag began on the
			// grip.
			if (MouseButtons == MouseButtons.Left && m_isResizing)
			{
				Point scrPnt = PointToScreen(mousePoint);
				Size diff = CommonProcs.PntDiff(scrPnt, m_mouseDownScrPnt);
				Parent.Size = m_originalSize + diff;
			}
		}

		protected override void OnMouseUp(MouseEventArgs e)
		{
			base.OnMouseUp(e);
			m_isResizing = false;
		}

		protected override Size DefaultSize
		{
			get
			{
				return new Size(base.DefaultSize.Width, 11);
			}
		}

		/// <summary>
		/// Square as tall as the strip at its right end. A 200x11 strip gives the rectangle
		/// (189,0,11,11).
		/// </summary>
		protected Rectangle ActiveRect
		{
			get
			{
				return new Rectangle(Width - Height, 0, Height, Height);
			}
		}
	}
	#endregion


	#region Helper Classes

	/// <summary>
	/// Pairs a fill object with a way of drawing it into a rectangle. CloneWithAnotherFill keeps
	/// the shape but swaps the fill.
	/// </summary>
	[SecuritySafeCritical]
	abstract class FillModifier
	{
		private readonly object m_fill;
		public abstract void Draw(Graphics gr, Rectangle rect);
		public abstract FillModifier CloneWithAnotherFill(object newFill);
		public FillModifier(object fill)
		{
			m_fill = fill;
		}
		public object Fill { get { return m_fill; } }
	}

	[SecuritySafeCritical]
	class RoundRectFill : FillModifier
	{
		private readonly int m_radius;
		/// <summary>
		/// Stays null with the two-argument constructor, in which case no frame is drawn.
		/// </summary>
		private readonly Frame m_frame;
		public RoundRectFill(int radius, object fill)
			: base(fill)
		{
			m_radius = radius;
		}

		/// <summary>The rounded fill with a frame drawn over it.</summary>
		public RoundRectFill(int radius, object fill, Frame frame)
			: this(radius, fill)
		{
			m_frame = frame;
		}

		public override void Draw(Graphics gr, Rectangle rect)
		{
			Region saved = gr.Clip;
			// The region is grown by one pixel in each dimension so the fill reaches the
			// rectangle's right and bottom edges. The clip is restored before the frame is drawn,
			// so the frame is not clipped.
			Region r = RoundRectUtils.GetInstance().GetRoundRectRegion(new Rectangle(rect.Location, rect.Size + new Size(1, 1)), m_radius);
			gr.Clip = r;
			DrawUtils.DrawFillObject(gr, Fill, rect);
			gr.Clip = saved;
			r.Dispose();
			if (m_frame != null)
				m_frame.Draw(gr, rect);
		}

		public override FillModifier CloneWithAnotherFill(object newFill)
		{
			return new RoundRectFill(m_radius, newFill, m_frame);
		}
	}
	#endregion
}
