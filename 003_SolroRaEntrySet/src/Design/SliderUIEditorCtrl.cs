using System;
using System.ComponentModel;
using System.Windows.Forms;
using System.Windows.Forms.Design;

namespace SolroRa.EntrySet.Design
{
  /// <summary>
  /// Drop-down editor that edits a fractional property through a TrackBar. The TrackBar holds whole
  /// numbers 0 to 100, which stand for 0.0 to 1.0 in steps of 0.01.
  /// </summary>
  [ToolboxItem(false),
   DesignTimeVisible(false)]
  class SliderUIEditorCtrl : System.Windows.Forms.UserControl
	{
    /// <summary> 
    /// Required designer variable.
    /// </summary>
    readonly System.ComponentModel.Container components = null;
    readonly string m_propertyName = String.Empty;
    readonly object m_context;
    readonly IWindowsFormsEditorService m_editorService;
    System.Windows.Forms.Button btnCancel;
    System.Windows.Forms.Button btnOK;
    int m_OldValue;
    System.Windows.Forms.TrackBar trackBar;

    public SliderUIEditorCtrl ()
    {
      // This call is required by the Windows.Forms Designer.
      InitializeComponent ();
    }

    /// <summary>
    /// context must not be null because its Instance is read here. editorService may be null, and
    /// the button handlers allow for that.
    /// </summary>
    public SliderUIEditorCtrl (IWindowsFormsEditorService editorService, ITypeDescriptorContext context, String propertyName) : this ()
    {
      m_editorService = editorService;
      m_context = context.Instance;
      m_propertyName = propertyName;

      BackColor = System.Drawing.SystemColors.Control;
      trackBar.BackColor = System.Drawing.SystemColors.Control;
      btnCancel.BackColor = System.Drawing.SystemColors.Control;
      btnOK.BackColor = System.Drawing.SystemColors.Control;

    } // SliderUI CTOR

    /// <summary>
    /// Fractions are stored as value times 100. The setter truncates, so 0.555 becomes 55 and reads
    /// back as 0.55. A value outside 0.0 to 1.0 gives a whole number outside the TrackBar's range,
    /// which the TrackBar rejects.
    /// </summary>
    public double Value
    {
      get
      {
        // The trackbar uses integer values so fractional values are 
        // multiplied by 100.  Now we have to convert it back...

        if (trackBar.Value == 0)
          return 0.0;
        else
          return trackBar.Value / 100.0;
      }

      set 
      {
        trackBar.Value = (int)((decimal)value * 100m);
        // Remembers the starting value so Cancel can put it back. Setting trackBar.Value above
        // also raises ValueChanged if the value differs, so the consumer is told about the
        // starting value as well.
        m_OldValue = trackBar.Value;
      }
    }

    /// <summary> 
    /// Clean up any resources being used.
    /// </summary>
    protected override void Dispose (bool disposing)
    {
      if (disposing && (components != null))
      {
        components.Dispose ();
      }
      base.Dispose (disposing);
    }

    // The following routine fires whenever the trackbar value changes.  We 
    // then pass the fractional value back to the consumer of this editor.

    void trackBar_ValueChanged (object sender, EventArgs e)
    {
      // Only instances that implement ISliderUIEditorConsumer get the value. They get it on every
      // change while dragging, before OK or Cancel is pressed.
      if (m_context is ISliderUIEditorConsumer)
      {
        double val = 0.0;

        if (trackBar.Value != 0)
          val = trackBar.Value / 100.0;

        ((ISliderUIEditorConsumer)m_context).ReturnSliderValue (val, m_propertyName);
      }
    }

    /// <summary>
    /// Putting back the old value raises ValueChanged, which hands the original value back to the
    /// consumer before the drop-down closes.
    /// </summary>
    private void btnCancel_click (object sender, EventArgs e)
    {
      // We return the old value here...
      trackBar.Value = m_OldValue;
      // The editor service is null when the control was built with the parameterless constructor.
      // The button then closes nothing.
      if (m_editorService != null)
      {
        m_editorService.CloseDropDown ();
      }
    }

    private void btnOK_click (object sender, EventArgs e)
    {
      if (m_editorService != null)
      {
        m_editorService.CloseDropDown ();
      }
    }

    #region Component Designer generated code
    /// <summary>
    /// Required method for Designer support - do not modify
    /// the contents of this method with the code editor.
    /// </summary>
    void InitializeComponent ()
    {
      this.trackBar = new System.Windows.Forms.TrackBar ();
      this.btnCancel = new System.Windows.Forms.Button ();
      this.btnOK = new System.Windows.Forms.Button ();
      ((System.ComponentModel.ISupportInitialize)(this.trackBar)).BeginInit ();
      this.SuspendLayout ();
      // 
      // trackBar
      // 
      this.trackBar.Dock = System.Windows.Forms.DockStyle.Top;
      this.trackBar.Location = new System.Drawing.Point (0, 0);
      // Must match the factor of 100 used in Value and trackBar_ValueChanged. If one changes, the
      // other must change too.
      this.trackBar.Maximum = 100;
      this.trackBar.Name = "trackBar";
      this.trackBar.Size = new System.Drawing.Size (208, 45);
      this.trackBar.TabIndex = 0;
      this.trackBar.TickStyle = System.Windows.Forms.TickStyle.None;
      this.trackBar.ValueChanged += new System.EventHandler (this.trackBar_ValueChanged);
      // 
      // btnCancel
      // 
      this.btnCancel.Location = new System.Drawing.Point (112, 32);
      this.btnCancel.Name = "btnCancel";
      this.btnCancel.Size = new System.Drawing.Size (75, 23);
      this.btnCancel.TabIndex = 2;
      this.btnCancel.Text = "Cancel";
      this.btnCancel.Click += new System.EventHandler (this.btnCancel_click);
      // 
      // btnOK
      // 
      this.btnOK.Location = new System.Drawing.Point (16, 32);
      this.btnOK.Name = "btnOK";
      this.btnOK.Size = new System.Drawing.Size (75, 23);
      this.btnOK.TabIndex = 1;
      this.btnOK.Text = "OK";
      this.btnOK.Click += new System.EventHandler (this.btnOK_click);
      // 
      // SliderUIEditorCtrl
      // 
      this.Controls.Add (this.btnOK);
      this.Controls.Add (this.btnCancel);
      this.Controls.Add (this.trackBar);
      this.Name = "SliderUIEditorCtrl";
      this.Size = new System.Drawing.Size (208, 64);
      ((System.ComponentModel.ISupportInitialize)(this.trackBar)).EndInit ();
      this.ResumeLayout (false);
      this.PerformLayout ();

    }
    #endregion
  }
}
