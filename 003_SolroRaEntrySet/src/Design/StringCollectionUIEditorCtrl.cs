/*
 * A user control holding a borderless multiline text box that fills it, used to edit a
 * StringCollection with one string per line. Assigning Value writes the strings into the text box
 * joined by CRLF and places the caret; reading Value builds a new collection from the box's
 * current lines. The second constructor stores the IWindowsFormsEditorService passed by the
 * caller.
 */
using System;
using System.Drawing;
using System.ComponentModel;
using System.Windows.Forms;
using System.Windows.Forms.Design;
using System.Collections.Specialized;

namespace SolroRa.EntrySet.Design
{
	[
	ToolboxItem(false),
	DesignTimeVisible(false),
	Serializable()
	]
	internal class StringCollectionUIEditorCtrl : System.Windows.Forms.UserControl
	{
		/// <summary> 
		/// Required designer variable.
		/// </summary>
		private readonly System.ComponentModel.Container components = null;

		/// <summary>
		/// Keeps the collection last assigned to Value; the getter builds a new one and does not
		/// read this field.
		/// </summary>
		private StringCollection m_collection;

		private IWindowsFormsEditorService m_editorService;
		private System.Windows.Forms.TextBox textBox1;

		public StringCollectionUIEditorCtrl()
		{
			// This call is required by the Windows.Forms Designer.
			InitializeComponent();
		}

		public StringCollectionUIEditorCtrl(IWindowsFormsEditorService editorService) : this()
		{
			m_editorService = editorService;
		}

		/// <summary> 
		/// Clean up any resources being used.
		/// </summary>
		protected override void Dispose( bool disposing )
		{
			if( disposing )
			{
				if (components != null) 
				{
					components.Dispose();
				}
			}
			base.Dispose( disposing );
		}

		#region Component Designer generated code
		/// <summary> 
		/// Required method for Designer support - do not modify 
		/// the contents of this method with the code editor.
		/// </summary>
		private void InitializeComponent()
		{
			this.textBox1 = new System.Windows.Forms.TextBox();
			this.SuspendLayout();
			// 
			// textBox1
			// 
			this.textBox1.BorderStyle = System.Windows.Forms.BorderStyle.None;
			this.textBox1.Dock = System.Windows.Forms.DockStyle.Fill;
			this.textBox1.Location = new System.Drawing.Point(0, 0);
			this.textBox1.Multiline = true;
			this.textBox1.Name = "textBox1";
			this.textBox1.Size = new System.Drawing.Size(235, 155);
			this.textBox1.TabIndex = 0;
			this.textBox1.Text = "";
			// 
			// StringCollectionUIEditorCtrl
			// 
			this.Controls.Add(this.textBox1);
			this.Name = "StringCollectionUIEditorCtrl";
			this.Size = new System.Drawing.Size(235, 155);
			this.ResumeLayout(false);
		}
		#endregion

		/// <summary>
		/// BackColor is set here at load rather than in InitializeComponent.
		/// </summary>
		protected override void OnLoad (EventArgs e)
		{
			base.OnLoad (e);

			BackColor = SystemColors.Control;

			// With no text there is nothing to move the caret past.
			if (textBox1.Text == String.Empty)
				return;

			textBox1.SelectionStart = textBox1.Text.Length;
			textBox1.SelectionLength = 0;
		}

		public StringCollection Value
		{
			get
			{
				// Each read gives a new collection, so changes to it do not reach the text box or
				// m_collection.
				StringCollection col = new StringCollection();

				col.AddRange(textBox1.Lines);

				return col;
			}
			set
			{
				// A null collection throws when the foreach starts; for {"a", "b"} the text
				// becomes "a\r\nb".
				m_collection = value;

				foreach (string s in m_collection)
				{
					// A separator is added only once text exists, so no leading blank line
					// appears.
					if (textBox1.Text != String.Empty)
						textBox1.Text += "\r\n";

					textBox1.Text += s;
				}
				if (textBox1.Text == String.Empty)
					return;

				textBox1.SelectionStart = textBox1.Text.Length - 1;
				textBox1.SelectionLength = 0;
			}
		}
	}
}
