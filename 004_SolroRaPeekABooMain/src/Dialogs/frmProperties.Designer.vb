Imports ComponentFactory.Krypton.Navigator
Imports ComponentFactory.Krypton.Toolkit

Namespace Dialogs
Partial Class frmProperties

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Me.pnlMainForm = New KryptonPanel()
        Me.pnlMain = New KryptonPanel()
        Me.btnOK = New KryptonButton()
        Me.btnCancel = New KryptonButton()
        Me.sttMain = New SolroRa.ControlsV.SuperToolTip()
        Me.tabProperties = New KryptonNavigator()
        Me.tabProperites = New KryptonPage()
        Me.pnlProperties = New KryptonPanel()
        Me.lblName = New KryptonLabel()
        Me.txtName = New KryptonRichTextBox()
        Me.lblURL = New KryptonLabel()
        Me.cmbURL = New KryptonComboBox()
        Me.kpyLine1 = New KryptonBorderEdge()
        Me.lblCreatedDate = New KryptonLabel()
        Me.dsrCreatedDate = New KryptonDateTimePicker()
        Me.tsrCreatedDate = New KryptonDateTimePicker()
        Me.lblLastUpdated = New KryptonLabel()
        Me.dsrLastUpdated = New KryptonDateTimePicker()
        Me.tsrLastUpdated = New KryptonDateTimePicker()
        Me.lblLastVisited = New KryptonLabel()
        Me.dsrLastVisited = New KryptonDateTimePicker()
        Me.tsrLastVisited = New KryptonDateTimePicker()
        Me.lblLastNotify = New KryptonLabel()
        Me.dsrLastNotify = New KryptonDateTimePicker()
        Me.tsrLastNotify = New KryptonDateTimePicker()
        Me.lblVisited = New KryptonLabel()
        Me.nudVisitCount = New KryptonNumericUpDown()
        Me.Line2 = New KryptonBorderEdge()
        Me.lblNotes = New KryptonLabel()
        Me.txtNotes = New KryptonRichTextBox()
        Me.tabOptions = New KryptonPage()
        Me.pnlOptions = New KryptonPanel()
        Me.lblScheduleH = New KryptonLabel()
        Me.lblIntervalDisplay = New KryptonLabel()
        Me.btnIntervalCheck = New KryptonButton()
        Me.txtInterval = New KryptonTextBox()
        Me.KryptonBorderEdge2 = New KryptonBorderEdge()
        Me.lblPercentChange = New KryptonLabel()
        Me.nudPercentChanged = New KryptonNumericUpDown()
        Me.lblRating = New KryptonLabel()
        Me.nudStarRating = New KryptonNumericUpDown()
        Me.Line1 = New KryptonBorderEdge()
        Me.chkUpdated = New KryptonCheckBox()
        Me.chkNoSync = New KryptonCheckBox()
        Me.chkDeadLink = New KryptonCheckBox()
        Me.chkSoftError = New KryptonCheckBox()
        Me.chkErrorSecurity = New KryptonCheckBox()
        Me.KryptonBorderEdge1 = New KryptonBorderEdge()
        Me.lblLocation = New KryptonLabel()
        Me.txtLocation = New KryptonRichTextBox()
        Me.tabDetails = New KryptonPage()
        Me.pnlContent = New KryptonPanel()
        Me.lblChangePercentage = New KryptonLabel()
        Me.nupPercentageChanged = New KryptonNumericUpDown()
        Me.Edge2 = New KryptonBorderEdge()
        Me.lblText = New KryptonLabel()
        Me.txtPageText = New KryptonRichTextBox()
        Me.tabSecurity = New KryptonPage()
        Me.pnlSecurity = New KryptonPanel()
        Me.lblUserName = New KryptonLabel()
        Me.txtUserName = New KryptonTextBox()
        Me.lblPassword = New KryptonLabel()
        Me.txtPassword = New KryptonTextBox()
        Me.lblDomain = New KryptonLabel()
        Me.txtDomain = New KryptonTextBox()
        Me.KryptonBorderEdge3 = New KryptonBorderEdge()
        Me.KryptonBorderEdge4 = New KryptonBorderEdge()
        Me.tabTags = New KryptonPage()
        Me.KryptonPanel1 = New KryptonPanel()
        Me.lblTags = New KryptonLabel()
        Me.KryptonBorderEdge5 = New KryptonBorderEdge()
        Me.txtTags = New KryptonRichTextBox()
        Me.KryptonBorderEdge6 = New KryptonBorderEdge()
        Me.kcmEdit = New KryptonContextMenu()
        Me.KryptonContextMenuItems2 = New KryptonContextMenuItems()
        Me.mncEditCopy = New KryptonContextMenuItem()
        Me.mncEditCut = New KryptonContextMenuItem()
        Me.KryptonContextMenuItems1 = New KryptonContextMenuItems()
        Me.mncEditPaste = New KryptonContextMenuItem()
        Me.SuspendLayout()
        '
        'pnlMainForm: the navigator above the button bar
        '
        Me.pnlMainForm.Dock = DockStyle.Fill
        Me.pnlMainForm.Name = "pnlMainForm"
        Me.pnlMainForm.Controls.Add(Me.tabProperties)
        Me.pnlMainForm.Controls.Add(Me.pnlMain)
        Me.pnlMain.Dock = DockStyle.Bottom
        Me.pnlMain.Height = 40
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Controls.AddRange(New Control() {Me.btnOK, Me.btnCancel})
        Me.btnOK.Location = New Point(268, 8)
        Me.btnOK.Size = New Size(90, 25)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Values.Text = LocalizedResources.GetText679()
        Me.btnCancel.DialogResult = DialogResult.Cancel
        Me.btnCancel.Location = New Point(364, 8)
        Me.btnCancel.Size = New Size(90, 25)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Values.Text = LocalizedResources.GetText123()
        Me.tabProperties.Dock = DockStyle.Fill
        Me.tabProperties.Name = "tabProperties"
        Me.tabProperties.Pages.AddRange(New KryptonPage() {Me.tabProperites, Me.tabOptions, Me.tabDetails, Me.tabSecurity, Me.tabTags})
        '
        'tabProperites: name, address, dates and notes
        '
        Me.tabProperites.Name = "tabProperites"
        Me.tabProperites.Text = "General"
        Me.tabProperites.Controls.Add(Me.pnlProperties)
        Me.pnlProperties.Dock = DockStyle.Fill
        Me.pnlProperties.Name = "pnlProperties"
        Me.pnlProperties.Controls.AddRange(New Control() {Me.lblName, Me.txtName, Me.lblURL, Me.cmbURL, Me.kpyLine1, Me.lblCreatedDate, Me.dsrCreatedDate, Me.tsrCreatedDate, Me.lblLastUpdated, Me.dsrLastUpdated, Me.tsrLastUpdated, Me.lblLastVisited, Me.dsrLastVisited, Me.tsrLastVisited, Me.lblLastNotify, Me.dsrLastNotify, Me.tsrLastNotify, Me.lblVisited, Me.nudVisitCount, Me.Line2, Me.lblNotes, Me.txtNotes})
        Me.lblName.Location = New Point(10, 12)
        Me.lblName.Values.Text = "Name:"
        Me.txtName.Location = New Point(110, 10)
        Me.txtName.Size = New Size(320, 40)
        Me.txtName.KryptonContextMenu = Me.kcmEdit
        Me.lblURL.Location = New Point(10, 60)
        Me.lblURL.Values.Text = "Address:"
        Me.cmbURL.Location = New Point(110, 58)
        Me.cmbURL.Size = New Size(320, 21)
        Me.kpyLine1.Location = New Point(10, 90)
        Me.kpyLine1.Size = New Size(420, 1)
        Me.lblCreatedDate.Location = New Point(10, 100)
        Me.lblCreatedDate.Values.Text = "Created:"
        Me.lblLastUpdated.Location = New Point(10, 128)
        Me.lblLastUpdated.Values.Text = "Last updated:"
        Me.lblLastVisited.Location = New Point(10, 156)
        Me.lblLastVisited.Values.Text = "Last visited:"
        Me.lblLastNotify.Location = New Point(10, 184)
        Me.lblLastNotify.Values.Text = "Last notified:"
        Dim row As Integer = 98
        For Each pair As KryptonDateTimePicker() In New KryptonDateTimePicker()() {New KryptonDateTimePicker() {Me.dsrCreatedDate, Me.tsrCreatedDate}, New KryptonDateTimePicker() {Me.dsrLastUpdated, Me.tsrLastUpdated}, New KryptonDateTimePicker() {Me.dsrLastVisited, Me.tsrLastVisited}, New KryptonDateTimePicker() {Me.dsrLastNotify, Me.tsrLastNotify}}
            pair(0).Location = New Point(150, row)
            pair(0).Size = New Size(150, 21)
            pair(0).Enabled = False
            pair(1).Location = New Point(306, row)
            pair(1).Size = New Size(124, 21)
            pair(1).Format = DateTimePickerFormat.Time
            pair(1).Enabled = False
            row += 28
        Next
        Me.lblVisited.Location = New Point(10, 212)
        Me.lblVisited.Values.Text = "Visits:"
        Me.nudVisitCount.Location = New Point(150, 210)
        Me.nudVisitCount.Size = New Size(80, 22)
        Me.nudVisitCount.Maximum = Integer.MaxValue
        Me.nudVisitCount.Enabled = False
        Me.Line2.Location = New Point(10, 242)
        Me.Line2.Size = New Size(420, 1)
        Me.lblNotes.Location = New Point(10, 250)
        Me.lblNotes.Values.Text = "Notes:"
        Me.txtNotes.Location = New Point(10, 272)
        Me.txtNotes.Size = New Size(420, 80)
        Me.txtNotes.KryptonContextMenu = Me.kcmEdit
        '
        'tabOptions: schedule, notification and state flags
        '
        Me.tabOptions.Name = "tabOptions"
        Me.tabOptions.Text = "Options"
        Me.tabOptions.Controls.Add(Me.pnlOptions)
        Me.pnlOptions.Dock = DockStyle.Fill
        Me.pnlOptions.Name = "pnlOptions"
        Me.pnlOptions.Controls.AddRange(New Control() {Me.lblScheduleH, Me.lblIntervalDisplay, Me.btnIntervalCheck, Me.txtInterval, Me.KryptonBorderEdge2, Me.lblPercentChange, Me.nudPercentChanged, Me.lblRating, Me.nudStarRating, Me.Line1, Me.chkUpdated, Me.chkNoSync, Me.chkDeadLink, Me.chkSoftError, Me.chkErrorSecurity, Me.KryptonBorderEdge1, Me.lblLocation, Me.txtLocation})
        Me.lblScheduleH.Location = New Point(10, 12)
        Me.lblScheduleH.Values.Text = "Update schedule:"
        Me.lblIntervalDisplay.AutoSize = False
        Me.lblIntervalDisplay.Location = New Point(10, 34)
        Me.lblIntervalDisplay.Size = New Size(330, 80)
        Me.btnIntervalCheck.Location = New Point(350, 32)
        Me.btnIntervalCheck.Size = New Size(80, 25)
        Me.btnIntervalCheck.Values.Text = LocalizedResources.GetText979()
        Me.txtInterval.ReadOnly = True
        Me.txtInterval.Visible = False
        Me.KryptonBorderEdge2.Location = New Point(10, 120)
        Me.KryptonBorderEdge2.Size = New Size(420, 1)
        Me.lblPercentChange.Location = New Point(10, 130)
        Me.lblPercentChange.Values.Text = "Notify when the page changes by (%):"
        Me.nudPercentChanged.Location = New Point(330, 128)
        Me.nudPercentChanged.Size = New Size(70, 22)
        Me.lblRating.Location = New Point(10, 158)
        Me.lblRating.Values.Text = "Rating:"
        Me.nudStarRating.Location = New Point(330, 156)
        Me.nudStarRating.Size = New Size(70, 22)
        Me.nudStarRating.Maximum = 5
        Me.Line1.Location = New Point(10, 186)
        Me.Line1.Size = New Size(420, 1)
        Me.chkUpdated.Location = New Point(10, 196)
        Me.chkUpdated.Values.Text = "Updated"
        Me.chkNoSync.Location = New Point(220, 196)
        Me.chkNoSync.Values.Text = "Do not synchronize"
        Me.chkDeadLink.Location = New Point(10, 222)
        Me.chkDeadLink.Values.Text = "Dead link"
        Me.chkSoftError.Location = New Point(220, 222)
        Me.chkSoftError.Values.Text = "Page error"
        Me.chkErrorSecurity.Location = New Point(10, 248)
        Me.chkErrorSecurity.Values.Text = "Needs a logon"
        Me.KryptonBorderEdge1.Location = New Point(10, 276)
        Me.KryptonBorderEdge1.Size = New Size(420, 1)
        Me.lblLocation.Location = New Point(10, 286)
        Me.lblLocation.Values.Text = "Folder:"
        Me.txtLocation.Location = New Point(10, 306)
        Me.txtLocation.Size = New Size(420, 40)
        Me.txtLocation.ReadOnly = True
        '
        'tabDetails: the page text from the last update
        '
        Me.tabDetails.Name = "tabDetails"
        Me.tabDetails.Text = "Content"
        Me.tabDetails.Controls.Add(Me.pnlContent)
        Me.pnlContent.Dock = DockStyle.Fill
        Me.pnlContent.Name = "pnlContent"
        Me.pnlContent.Controls.AddRange(New Control() {Me.lblChangePercentage, Me.nupPercentageChanged, Me.Edge2, Me.lblText, Me.txtPageText})
        Me.lblChangePercentage.Location = New Point(10, 12)
        Me.lblChangePercentage.Values.Text = "Changed at the last update (%):"
        Me.nupPercentageChanged.Location = New Point(330, 10)
        Me.nupPercentageChanged.Size = New Size(70, 22)
        Me.nupPercentageChanged.Enabled = False
        Me.Edge2.Location = New Point(10, 40)
        Me.Edge2.Size = New Size(420, 1)
        Me.lblText.Location = New Point(10, 50)
        Me.lblText.Values.Text = "Page text:"
        Me.txtPageText.Location = New Point(10, 72)
        Me.txtPageText.Size = New Size(420, 280)
        Me.txtPageText.ReadOnly = True
        '
        'tabSecurity: the logon the page asks for
        '
        Me.tabSecurity.Name = "tabSecurity"
        Me.tabSecurity.Text = "Security"
        Me.tabSecurity.Controls.Add(Me.pnlSecurity)
        Me.pnlSecurity.Dock = DockStyle.Fill
        Me.pnlSecurity.Name = "pnlSecurity"
        Me.pnlSecurity.Controls.AddRange(New Control() {Me.KryptonBorderEdge3, Me.lblUserName, Me.txtUserName, Me.lblPassword, Me.txtPassword, Me.lblDomain, Me.txtDomain, Me.KryptonBorderEdge4})
        Me.KryptonBorderEdge3.Location = New Point(10, 10)
        Me.KryptonBorderEdge3.Size = New Size(420, 1)
        Me.lblUserName.Location = New Point(10, 22)
        Me.lblUserName.Values.Text = "User name:"
        Me.txtUserName.Location = New Point(110, 20)
        Me.txtUserName.Size = New Size(320, 21)
        Me.lblPassword.Location = New Point(10, 50)
        Me.lblPassword.Values.Text = "Password:"
        Me.txtPassword.Location = New Point(110, 48)
        Me.txtPassword.Size = New Size(320, 21)
        Me.txtPassword.PasswordChar = "*"c
        Me.lblDomain.Location = New Point(10, 78)
        Me.lblDomain.Values.Text = "Domain:"
        Me.txtDomain.Location = New Point(110, 76)
        Me.txtDomain.Size = New Size(320, 21)
        Me.KryptonBorderEdge4.Location = New Point(10, 106)
        Me.KryptonBorderEdge4.Size = New Size(420, 1)
        '
        'tabTags: the tags, separated by commas
        '
        Me.tabTags.Name = "tabTags"
        Me.tabTags.Text = "Tags"
        Me.tabTags.Controls.Add(Me.KryptonPanel1)
        Me.KryptonPanel1.Dock = DockStyle.Fill
        Me.KryptonPanel1.Controls.AddRange(New Control() {Me.lblTags, Me.KryptonBorderEdge5, Me.txtTags, Me.KryptonBorderEdge6})
        Me.lblTags.Location = New Point(10, 12)
        Me.lblTags.Values.Text = "Tags (separated by commas):"
        Me.KryptonBorderEdge5.Location = New Point(10, 36)
        Me.KryptonBorderEdge5.Size = New Size(420, 1)
        Me.txtTags.Location = New Point(10, 44)
        Me.txtTags.Size = New Size(420, 250)
        Me.txtTags.KryptonContextMenu = Me.kcmEdit
        Me.KryptonBorderEdge6.Location = New Point(10, 300)
        Me.KryptonBorderEdge6.Size = New Size(420, 1)
        '
        'kcmEdit: copy and cut, then paste, for the editable text boxes
        '
        Me.kcmEdit.Items.AddRange(New KryptonContextMenuItemBase() {Me.KryptonContextMenuItems2, Me.KryptonContextMenuItems1})
        Me.KryptonContextMenuItems2.Items.AddRange(New KryptonContextMenuItemBase() {Me.mncEditCopy, Me.mncEditCut})
        Me.KryptonContextMenuItems1.Items.AddRange(New KryptonContextMenuItemBase() {Me.mncEditPaste})
        Me.mncEditCopy.Text = "Copy"
        Me.mncEditCut.Text = "Cut"
        Me.mncEditPaste.Text = "Paste"
        '
        'frmProperties
        '
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New Size(460, 440)
        Me.Controls.Add(Me.pnlMainForm)
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmProperties"
        Me.ShowInTaskbar = False
        Me.StartPosition = FormStartPosition.CenterParent
        Me.ResumeLayout(False)
    End Sub

End Class
End Namespace
