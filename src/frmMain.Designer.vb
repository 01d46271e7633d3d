Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents pnlFillColor As System.Windows.Forms.Panel
    Friend WithEvents txtFillColor As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnFillColor As System.Windows.Forms.Button
    Friend WithEvents txtLineColor As System.Windows.Forms.TextBox
    Friend WithEvents btnLineColor As System.Windows.Forms.Button
    Friend WithEvents lblLineColor As System.Windows.Forms.Label
    Friend WithEvents txtRadius As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents cboStyle As System.Windows.Forms.ComboBox
    Friend WithEvents txtLongitude As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtLatitude As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents nudOpacity As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents pnlHeight As System.Windows.Forms.Panel
    Friend WithEvents chkExtrude As System.Windows.Forms.CheckBox
    Friend WithEvents txtHeight As System.Windows.Forms.TextBox
    Friend WithEvents lblHeight As System.Windows.Forms.Label
    Friend WithEvents lblHeightUnits As System.Windows.Forms.Label
    Friend WithEvents cboAltitudeMode As System.Windows.Forms.ComboBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents mmMain As System.Windows.Forms.MainMenu
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents nudCirclePoints As System.Windows.Forms.NumericUpDown
    Friend WithEvents miFile As System.Windows.Forms.MenuItem
    Friend WithEvents miFileExit As System.Windows.Forms.MenuItem
    Friend WithEvents miCreate As System.Windows.Forms.MenuItem
    Friend WithEvents miCreateKML As System.Windows.Forms.MenuItem
    Friend WithEvents cboShape As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents miCreateGE As System.Windows.Forms.MenuItem
    Friend WithEvents miHelp As System.Windows.Forms.MenuItem
    Friend WithEvents miHelpAbout As System.Windows.Forms.MenuItem

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMain))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btnLineColor = New System.Windows.Forms.Button
        Me.lblLineColor = New System.Windows.Forms.Label
        Me.nudOpacity = New System.Windows.Forms.NumericUpDown
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.cboStyle = New System.Windows.Forms.ComboBox
        Me.pnlFillColor = New System.Windows.Forms.Panel
        Me.txtFillColor = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.btnFillColor = New System.Windows.Forms.Button
        Me.txtLineColor = New System.Windows.Forms.TextBox
        Me.pnlHeight = New System.Windows.Forms.Panel
        Me.chkExtrude = New System.Windows.Forms.CheckBox
        Me.txtHeight = New System.Windows.Forms.TextBox
        Me.lblHeight = New System.Windows.Forms.Label
        Me.lblHeightUnits = New System.Windows.Forms.Label
        Me.cboAltitudeMode = New System.Windows.Forms.ComboBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.nudCirclePoints = New System.Windows.Forms.NumericUpDown
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtLatitude = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtLongitude = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtRadius = New System.Windows.Forms.TextBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.txtDescription = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtName = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.mmMain = New System.Windows.Forms.MainMenu
        Me.miFile = New System.Windows.Forms.MenuItem
        Me.miFileExit = New System.Windows.Forms.MenuItem
        Me.miCreate = New System.Windows.Forms.MenuItem
        Me.miCreateKML = New System.Windows.Forms.MenuItem
        Me.miCreateGE = New System.Windows.Forms.MenuItem
        Me.miHelp = New System.Windows.Forms.MenuItem
        Me.miHelpAbout = New System.Windows.Forms.MenuItem
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.cboShape = New System.Windows.Forms.ComboBox
        Me.GroupBox1.SuspendLayout()
        CType(Me.nudOpacity, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlFillColor.SuspendLayout()
        Me.pnlHeight.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        CType(Me.nudCirclePoints, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnLineColor)
        Me.GroupBox1.Controls.Add(Me.lblLineColor)
        Me.GroupBox1.Controls.Add(Me.nudOpacity)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Label32)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.cboStyle)
        Me.GroupBox1.Controls.Add(Me.pnlFillColor)
        Me.GroupBox1.Controls.Add(Me.txtLineColor)
        Me.GroupBox1.Controls.Add(Me.pnlHeight)
        Me.GroupBox1.Controls.Add(Me.cboAltitudeMode)
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Location = New System.Drawing.Point(312, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(288, 264)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Appearance"
        '
        'btnLineColor
        '
        Me.btnLineColor.Location = New System.Drawing.Point(176, 56)
        Me.btnLineColor.Name = "btnLineColor"
        Me.btnLineColor.Size = New System.Drawing.Size(24, 21)
        Me.btnLineColor.TabIndex = 2
        Me.btnLineColor.Text = "..."
        '
        'lblLineColor
        '
        Me.lblLineColor.Location = New System.Drawing.Point(16, 59)
        Me.lblLineColor.Name = "lblLineColor"
        Me.lblLineColor.Size = New System.Drawing.Size(88, 24)
        Me.lblLineColor.TabIndex = 12
        Me.lblLineColor.Text = "Line color"
        '
        'nudOpacity
        '
        Me.nudOpacity.Location = New System.Drawing.Point(112, 128)
        Me.nudOpacity.Name = "nudOpacity"
        Me.nudOpacity.Size = New System.Drawing.Size(88, 20)
        Me.nudOpacity.TabIndex = 4
        Me.nudOpacity.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(208, 131)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(72, 24)
        Me.Label11.TabIndex = 24
        Me.Label11.Text = "percent"
        '
        'Label32
        '
        Me.Label32.Location = New System.Drawing.Point(16, 27)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(88, 24)
        Me.Label32.TabIndex = 1
        Me.Label32.Text = "Fill style"
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(16, 131)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(88, 24)
        Me.Label12.TabIndex = 23
        Me.Label12.Text = "Opacity"
        '
        'cboStyle
        '
        Me.cboStyle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStyle.ItemHeight = 13
        Me.cboStyle.Location = New System.Drawing.Point(112, 24)
        Me.cboStyle.Name = "cboStyle"
        Me.cboStyle.Size = New System.Drawing.Size(160, 21)
        Me.cboStyle.TabIndex = 0
        '
        'pnlFillColor
        '
        Me.pnlFillColor.Controls.Add(Me.txtFillColor)
        Me.pnlFillColor.Controls.Add(Me.Label4)
        Me.pnlFillColor.Controls.Add(Me.btnFillColor)
        Me.pnlFillColor.Location = New System.Drawing.Point(8, 80)
        Me.pnlFillColor.Name = "pnlFillColor"
        Me.pnlFillColor.Size = New System.Drawing.Size(200, 32)
        Me.pnlFillColor.TabIndex = 3
        '
        'txtFillColor
        '
        Me.txtFillColor.AutoSize = False
        Me.txtFillColor.BackColor = System.Drawing.Color.Yellow
        Me.txtFillColor.Enabled = False
        Me.txtFillColor.Location = New System.Drawing.Point(104, 8)
        Me.txtFillColor.Name = "txtFillColor"
        Me.txtFillColor.Size = New System.Drawing.Size(56, 21)
        Me.txtFillColor.TabIndex = 0
        Me.txtFillColor.TabStop = False
        Me.txtFillColor.Text = ""
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 11)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(88, 24)
        Me.Label4.TabIndex = 15
        Me.Label4.Text = "Fill color"
        '
        'btnFillColor
        '
        Me.btnFillColor.Location = New System.Drawing.Point(168, 8)
        Me.btnFillColor.Name = "btnFillColor"
        Me.btnFillColor.Size = New System.Drawing.Size(24, 21)
        Me.btnFillColor.TabIndex = 1
        Me.btnFillColor.Text = "..."
        '
        'txtLineColor
        '
        Me.txtLineColor.AutoSize = False
        Me.txtLineColor.BackColor = System.Drawing.Color.Yellow
        Me.txtLineColor.Enabled = False
        Me.txtLineColor.Location = New System.Drawing.Point(112, 56)
        Me.txtLineColor.Name = "txtLineColor"
        Me.txtLineColor.Size = New System.Drawing.Size(56, 21)
        Me.txtLineColor.TabIndex = 1
        Me.txtLineColor.TabStop = False
        Me.txtLineColor.Text = ""
        '
        'pnlHeight
        '
        Me.pnlHeight.Controls.Add(Me.chkExtrude)
        Me.pnlHeight.Controls.Add(Me.txtHeight)
        Me.pnlHeight.Controls.Add(Me.lblHeight)
        Me.pnlHeight.Controls.Add(Me.lblHeightUnits)
        Me.pnlHeight.Location = New System.Drawing.Point(8, 184)
        Me.pnlHeight.Name = "pnlHeight"
        Me.pnlHeight.Size = New System.Drawing.Size(272, 64)
        Me.pnlHeight.TabIndex = 6
        '
        'chkExtrude
        '
        Me.chkExtrude.Location = New System.Drawing.Point(8, 38)
        Me.chkExtrude.Name = "chkExtrude"
        Me.chkExtrude.Size = New System.Drawing.Size(184, 24)
        Me.chkExtrude.TabIndex = 1
        Me.chkExtrude.Text = "Extrude to surface"
        '
        'txtHeight
        '
        Me.txtHeight.AutoSize = False
        Me.txtHeight.Location = New System.Drawing.Point(104, 8)
        Me.txtHeight.Name = "txtHeight"
        Me.txtHeight.Size = New System.Drawing.Size(88, 21)
        Me.txtHeight.TabIndex = 0
        Me.txtHeight.Text = "0"
        '
        'lblHeight
        '
        Me.lblHeight.Location = New System.Drawing.Point(8, 11)
        Me.lblHeight.Name = "lblHeight"
        Me.lblHeight.Size = New System.Drawing.Size(88, 24)
        Me.lblHeight.TabIndex = 6
        Me.lblHeight.Text = "Height AGL"
        '
        'lblHeightUnits
        '
        Me.lblHeightUnits.Location = New System.Drawing.Point(200, 11)
        Me.lblHeightUnits.Name = "lblHeightUnits"
        Me.lblHeightUnits.Size = New System.Drawing.Size(72, 24)
        Me.lblHeightUnits.TabIndex = 8
        Me.lblHeightUnits.Text = "meters"
        '
        'cboAltitudeMode
        '
        Me.cboAltitudeMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAltitudeMode.Location = New System.Drawing.Point(112, 160)
        Me.cboAltitudeMode.Name = "cboAltitudeMode"
        Me.cboAltitudeMode.Size = New System.Drawing.Size(160, 21)
        Me.cboAltitudeMode.TabIndex = 5
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(16, 163)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(88, 24)
        Me.Label19.TabIndex = 17
        Me.Label19.Text = "Altitude mode"
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.nudCirclePoints)
        Me.GroupBox8.Controls.Add(Me.Label6)
        Me.GroupBox8.Controls.Add(Me.txtLatitude)
        Me.GroupBox8.Controls.Add(Me.Label3)
        Me.GroupBox8.Controls.Add(Me.Label5)
        Me.GroupBox8.Controls.Add(Me.txtLongitude)
        Me.GroupBox8.Controls.Add(Me.Label1)
        Me.GroupBox8.Controls.Add(Me.Label2)
        Me.GroupBox8.Controls.Add(Me.txtRadius)
        Me.GroupBox8.Controls.Add(Me.Label34)
        Me.GroupBox8.Controls.Add(Me.Label35)
        Me.GroupBox8.Location = New System.Drawing.Point(8, 80)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(288, 160)
        Me.GroupBox8.TabIndex = 1
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Parameters"
        '
        'nudCirclePoints
        '
        Me.nudCirclePoints.Location = New System.Drawing.Point(112, 120)
        Me.nudCirclePoints.Maximum = New Decimal(New Integer() {360, 0, 0, 0})
        Me.nudCirclePoints.Minimum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.nudCirclePoints.Name = "nudCirclePoints"
        Me.nudCirclePoints.Size = New System.Drawing.Size(88, 20)
        Me.nudCirclePoints.TabIndex = 3
        Me.nudCirclePoints.Value = New Decimal(New Integer() {36, 0, 0, 0})
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(16, 123)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(88, 24)
        Me.Label6.TabIndex = 25
        Me.Label6.Text = "Points"
        '
        'txtLatitude
        '
        Me.txtLatitude.AutoSize = False
        Me.txtLatitude.Location = New System.Drawing.Point(112, 56)
        Me.txtLatitude.Name = "txtLatitude"
        Me.txtLatitude.Size = New System.Drawing.Size(88, 21)
        Me.txtLatitude.TabIndex = 1
        Me.txtLatitude.Text = ""
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(208, 59)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(72, 24)
        Me.Label3.TabIndex = 18
        Me.Label3.Text = "degrees"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(16, 59)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(88, 24)
        Me.Label5.TabIndex = 17
        Me.Label5.Text = "Latitude"
        '
        'txtLongitude
        '
        Me.txtLongitude.AutoSize = False
        Me.txtLongitude.Location = New System.Drawing.Point(112, 24)
        Me.txtLongitude.Name = "txtLongitude"
        Me.txtLongitude.Size = New System.Drawing.Size(88, 21)
        Me.txtLongitude.TabIndex = 0
        Me.txtLongitude.Text = ""
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(208, 27)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 24)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "degrees"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(16, 27)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(88, 24)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = "Longitude"
        '
        'txtRadius
        '
        Me.txtRadius.AutoSize = False
        Me.txtRadius.Location = New System.Drawing.Point(112, 88)
        Me.txtRadius.Name = "txtRadius"
        Me.txtRadius.Size = New System.Drawing.Size(88, 21)
        Me.txtRadius.TabIndex = 2
        Me.txtRadius.Text = ""
        '
        'Label34
        '
        Me.Label34.Location = New System.Drawing.Point(208, 91)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(72, 24)
        Me.Label34.TabIndex = 8
        Me.Label34.Text = "meters"
        '
        'Label35
        '
        Me.Label35.Location = New System.Drawing.Point(16, 91)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(88, 24)
        Me.Label35.TabIndex = 7
        Me.Label35.Text = "Radius"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txtDescription)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.txtName)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 248)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(288, 96)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Name/description (optional)"
        '
        'txtDescription
        '
        Me.txtDescription.AutoSize = False
        Me.txtDescription.Location = New System.Drawing.Point(112, 56)
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(160, 24)
        Me.txtDescription.TabIndex = 1
        Me.txtDescription.Text = ""
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(16, 59)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(88, 24)
        Me.Label7.TabIndex = 23
        Me.Label7.Text = "Description"
        '
        'txtName
        '
        Me.txtName.AutoSize = False
        Me.txtName.Location = New System.Drawing.Point(112, 24)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(160, 21)
        Me.txtName.TabIndex = 0
        Me.txtName.Text = ""
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(16, 27)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(88, 24)
        Me.Label9.TabIndex = 20
        Me.Label9.Text = "Name"
        '
        'mmMain
        '
        Me.mmMain.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miFile, Me.miCreate, Me.miHelp})
        '
        'miFile
        '
        Me.miFile.Index = 0
        Me.miFile.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miFileExit})
        Me.miFile.Text = "&File"
        '
        'miFileExit
        '
        Me.miFileExit.Index = 0
        Me.miFileExit.Text = "E&xit"
        '
        'miCreate
        '
        Me.miCreate.Index = 1
        Me.miCreate.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miCreateKML, Me.miCreateGE})
        Me.miCreate.Text = "&Create"
        '
        'miCreateKML
        '
        Me.miCreateKML.Index = 0
        Me.miCreateKML.Text = "Save to &KML..."
        '
        'miCreateGE
        '
        Me.miCreateGE.Index = 1
        Me.miCreateGE.Text = "Send to &Google Earth..."
        '
        'miHelp
        '
        Me.miHelp.Index = 2
        Me.miHelp.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miHelpAbout})
        Me.miHelp.Text = "&Help"
        '
        'miHelpAbout
        '
        Me.miHelpAbout.Index = 0
        Me.miHelpAbout.Text = "&About..."
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.cboShape)
        Me.GroupBox3.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(288, 64)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Shape"
        '
        'cboShape
        '
        Me.cboShape.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboShape.ItemHeight = 13
        Me.cboShape.Location = New System.Drawing.Point(16, 24)
        Me.cboShape.Name = "cboShape"
        Me.cboShape.Size = New System.Drawing.Size(256, 21)
        Me.cboShape.TabIndex = 1
        '
        'frmMain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(610, 355)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox8)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Menu = Me.mmMain
        Me.MinimizeBox = False
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "EarthShape"
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.nudOpacity, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlFillColor.ResumeLayout(False)
        Me.pnlHeight.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        CType(Me.nudCirclePoints, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
