<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.PortBox = New System.Windows.Forms.ToolStripComboBox()
        Me.ConnectMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReadMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.WriteMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.EnablePasswordMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.TestPvCloseMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.TestPvOpenMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.LabelDevice = New System.Windows.Forms.Label()
        Me.LabelDescription = New System.Windows.Forms.Label()
        Me.LabelPasswordProtected = New System.Windows.Forms.Label()
        Me.GroupBoxMap1 = New System.Windows.Forms.GroupBox()
        Me.GroupBoxMap2 = New System.Windows.Forms.GroupBox()
        Me.ChartBox = New System.Windows.Forms.PictureBox()
        Me.StaticAngle = New System.Windows.Forms.NumericUpDown()
        Me.RevLimit1 = New System.Windows.Forms.NumericUpDown()
        Me.RevLimit2 = New System.Windows.Forms.NumericUpDown()
        Me.DelayComp = New System.Windows.Forms.NumericUpDown()
        Me.IgnitionMap = New System.Windows.Forms.NumericUpDown()
        Me.NrIgnPointsMap1 = New System.Windows.Forms.NumericUpDown()
        Me.NrIgnPointsMap2 = New System.Windows.Forms.NumericUpDown()
        Me.Advance = New System.Windows.Forms.NumericUpDown()
        Me.LobeLength = New System.Windows.Forms.NumericUpDown()
        Me.MinStartingRpm = New System.Windows.Forms.NumericUpDown()
        Me.StartingRetard = New System.Windows.Forms.NumericUpDown()
        Me.Gpo1Rpm1 = New System.Windows.Forms.NumericUpDown()
        Me.Gpo1Rpm2 = New System.Windows.Forms.NumericUpDown()
        Me.PulsesPerRev = New System.Windows.Forms.NumericUpDown()
        Me.TriggerMode = New System.Windows.Forms.NumericUpDown()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.MapSwitch = New System.Windows.Forms.CheckBox()
        Me.KickbackEnable = New System.Windows.Forms.CheckBox()
        Me.Gpo1Invert = New System.Windows.Forms.CheckBox()
        Me.ChargeBoost = New System.Windows.Forms.CheckBox()
        Me.ComboGPO1 = New System.Windows.Forms.ComboBox()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PortBox, Me.ConnectMenu, Me.ReadMenu, Me.WriteMenu, Me.EnablePasswordMenu, Me.TestPvCloseMenu, Me.TestPvOpenMenu})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        '
        'PortBox
        '
        Me.PortBox.Name = "PortBox"
        Me.PortBox.Size = New System.Drawing.Size(140, 23)
        '
        'ConnectMenu
        '
        Me.ConnectMenu.Name = "ConnectMenu"
        Me.ConnectMenu.Text = "Connect"
        '
        'ReadMenu
        '
        Me.ReadMenu.Name = "ReadMenu"
        Me.ReadMenu.Text = "Read"
        '
        'WriteMenu
        '
        Me.WriteMenu.Name = "WriteMenu"
        Me.WriteMenu.Text = "Write"
        '
        'EnablePasswordMenu
        '
        Me.EnablePasswordMenu.Name = "EnablePasswordMenu"
        Me.EnablePasswordMenu.Text = "Enable Password"
        '
        'TestPvCloseMenu
        '
        Me.TestPvCloseMenu.Name = "TestPvCloseMenu"
        Me.TestPvCloseMenu.Text = "Test PV Close"
        '
        'TestPvOpenMenu
        '
        Me.TestPvOpenMenu.Name = "TestPvOpenMenu"
        Me.TestPvOpenMenu.Text = "Test PV Open"
        '
        'LabelDevice
        '
        Me.LabelDevice.AutoSize = True
        Me.LabelDevice.Location = New System.Drawing.Point(12, 32)
        Me.LabelDevice.Name = "LabelDevice"
        '
        'LabelDescription
        '
        Me.LabelDescription.AutoSize = True
        Me.LabelDescription.Location = New System.Drawing.Point(120, 32)
        Me.LabelDescription.Name = "LabelDescription"
        '
        'LabelPasswordProtected
        '
        Me.LabelPasswordProtected.AutoSize = True
        Me.LabelPasswordProtected.Location = New System.Drawing.Point(300, 32)
        Me.LabelPasswordProtected.Name = "LabelPasswordProtected"
        Me.LabelPasswordProtected.Text = "Password protected"
        Me.LabelPasswordProtected.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LabelPasswordProtected.ForeColor = System.Drawing.Color.Red
        Me.LabelPasswordProtected.Visible = False
        '
        'GroupBoxMap1
        '
        Me.GroupBoxMap1.Location = New System.Drawing.Point(12, 55)
        Me.GroupBoxMap1.Name = "GroupBoxMap1"
        Me.GroupBoxMap1.Size = New System.Drawing.Size(835, 85)
        Me.GroupBoxMap1.Text = "Ignition map 1"
        '
        'GroupBoxMap2
        '
        Me.GroupBoxMap2.Location = New System.Drawing.Point(12, 145)
        Me.GroupBoxMap2.Name = "GroupBoxMap2"
        Me.GroupBoxMap2.Size = New System.Drawing.Size(835, 85)
        Me.GroupBoxMap2.Text = "Ignition map 2"
        '
        'ChartBox
        '
        Me.ChartBox.Location = New System.Drawing.Point(12, 240)
        Me.ChartBox.Name = "ChartBox"
        Me.ChartBox.Size = New System.Drawing.Size(420, 260)
        '
        'StaticAngle
        '
        Me.StaticAngle.DecimalPlaces = 1
        Me.StaticAngle.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.StaticAngle.Location = New System.Drawing.Point(565, 240)
        Me.StaticAngle.Maximum = New Decimal(New Integer() {85, 0, 0, 0})
        Me.StaticAngle.Name = "StaticAngle"
        Me.StaticAngle.Size = New System.Drawing.Size(70, 20)
        Me.StaticAngle.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(445, 243)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Static angle [deg]"
        '
        'RevLimit1
        '
        Me.RevLimit1.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.RevLimit1.Location = New System.Drawing.Point(565, 266)
        Me.RevLimit1.Maximum = New Decimal(New Integer() {20000, 0, 0, 0})
        Me.RevLimit1.Minimum = New Decimal(New Integer() {500, 0, 0, 0})
        Me.RevLimit1.Name = "RevLimit1"
        Me.RevLimit1.Size = New System.Drawing.Size(70, 20)
        Me.RevLimit1.Value = New Decimal(New Integer() {12000, 0, 0, 0})
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(445, 269)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Rev limit 1 [RPM]"
        '
        'RevLimit2
        '
        Me.RevLimit2.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.RevLimit2.Location = New System.Drawing.Point(565, 292)
        Me.RevLimit2.Maximum = New Decimal(New Integer() {20000, 0, 0, 0})
        Me.RevLimit2.Minimum = New Decimal(New Integer() {500, 0, 0, 0})
        Me.RevLimit2.Name = "RevLimit2"
        Me.RevLimit2.Size = New System.Drawing.Size(70, 20)
        Me.RevLimit2.Value = New Decimal(New Integer() {12500, 0, 0, 0})
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(445, 295)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Rev limit 2 [RPM]"
        '
        'DelayComp
        '
        Me.DelayComp.Location = New System.Drawing.Point(565, 318)
        Me.DelayComp.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.DelayComp.Name = "DelayComp"
        Me.DelayComp.Size = New System.Drawing.Size(70, 20)
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(445, 321)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "Delay compensation"
        '
        'IgnitionMap
        '
        Me.IgnitionMap.Location = New System.Drawing.Point(565, 344)
        Me.IgnitionMap.Maximum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.IgnitionMap.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.IgnitionMap.Name = "IgnitionMap"
        Me.IgnitionMap.Size = New System.Drawing.Size(70, 20)
        Me.IgnitionMap.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(445, 347)
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "Ignition map"
        '
        'NrIgnPointsMap1
        '
        Me.NrIgnPointsMap1.Location = New System.Drawing.Point(565, 370)
        Me.NrIgnPointsMap1.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.NrIgnPointsMap1.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NrIgnPointsMap1.Name = "NrIgnPointsMap1"
        Me.NrIgnPointsMap1.Size = New System.Drawing.Size(70, 20)
        Me.NrIgnPointsMap1.Value = New Decimal(New Integer() {15, 0, 0, 0})
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(445, 373)
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "Points in map 1"
        '
        'NrIgnPointsMap2
        '
        Me.NrIgnPointsMap2.Location = New System.Drawing.Point(565, 396)
        Me.NrIgnPointsMap2.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.NrIgnPointsMap2.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NrIgnPointsMap2.Name = "NrIgnPointsMap2"
        Me.NrIgnPointsMap2.Size = New System.Drawing.Size(70, 20)
        Me.NrIgnPointsMap2.Value = New Decimal(New Integer() {15, 0, 0, 0})
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(445, 399)
        Me.Label7.Name = "Label7"
        Me.Label7.Text = "Points in map 2"
        '
        'Advance
        '
        Me.Advance.DecimalPlaces = 1
        Me.Advance.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.Advance.Location = New System.Drawing.Point(565, 422)
        Me.Advance.Maximum = New Decimal(New Integer() {127, 0, 0, 65536})
        Me.Advance.Minimum = New Decimal(New Integer() {128, 0, 0, -2147418112})
        Me.Advance.Name = "Advance"
        Me.Advance.Size = New System.Drawing.Size(70, 20)
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(445, 425)
        Me.Label8.Name = "Label8"
        Me.Label8.Text = "Advance [deg]"
        '
        'LobeLength
        '
        Me.LobeLength.DecimalPlaces = 1
        Me.LobeLength.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.LobeLength.Location = New System.Drawing.Point(775, 240)
        Me.LobeLength.Maximum = New Decimal(New Integer() {360, 0, 0, 0})
        Me.LobeLength.Name = "LobeLength"
        Me.LobeLength.Size = New System.Drawing.Size(70, 20)
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(650, 243)
        Me.Label9.Name = "Label9"
        Me.Label9.Text = "Lobe length [deg]"
        '
        'MinStartingRpm
        '
        Me.MinStartingRpm.Location = New System.Drawing.Point(775, 266)
        Me.MinStartingRpm.Maximum = New Decimal(New Integer() {20000, 0, 0, 0})
        Me.MinStartingRpm.Name = "MinStartingRpm"
        Me.MinStartingRpm.Size = New System.Drawing.Size(70, 20)
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(650, 269)
        Me.Label10.Name = "Label10"
        Me.Label10.Text = "Min. starting [RPM]"
        '
        'StartingRetard
        '
        Me.StartingRetard.DecimalPlaces = 1
        Me.StartingRetard.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.StartingRetard.Location = New System.Drawing.Point(775, 292)
        Me.StartingRetard.Maximum = New Decimal(New Integer() {85, 0, 0, 0})
        Me.StartingRetard.Name = "StartingRetard"
        Me.StartingRetard.Size = New System.Drawing.Size(70, 20)
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(650, 295)
        Me.Label11.Name = "Label11"
        Me.Label11.Text = "Starting retard [deg]"
        '
        'Gpo1Rpm1
        '
        Me.Gpo1Rpm1.Location = New System.Drawing.Point(775, 344)
        Me.Gpo1Rpm1.Maximum = New Decimal(New Integer() {20000, 0, 0, 0})
        Me.Gpo1Rpm1.Name = "Gpo1Rpm1"
        Me.Gpo1Rpm1.Size = New System.Drawing.Size(70, 20)
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(650, 347)
        Me.Label12.Name = "Label12"
        Me.Label12.Text = "GPO1 RPM 1 [RPM]"
        '
        'Gpo1Rpm2
        '
        Me.Gpo1Rpm2.Location = New System.Drawing.Point(775, 370)
        Me.Gpo1Rpm2.Maximum = New Decimal(New Integer() {20000, 0, 0, 0})
        Me.Gpo1Rpm2.Name = "Gpo1Rpm2"
        Me.Gpo1Rpm2.Size = New System.Drawing.Size(70, 20)
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(650, 373)
        Me.Label13.Name = "Label13"
        Me.Label13.Text = "GPO1 RPM 2 [RPM]"
        '
        'PulsesPerRev
        '
        Me.PulsesPerRev.Location = New System.Drawing.Point(775, 396)
        Me.PulsesPerRev.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.PulsesPerRev.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.PulsesPerRev.Name = "PulsesPerRev"
        Me.PulsesPerRev.Size = New System.Drawing.Size(70, 20)
        Me.PulsesPerRev.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(650, 399)
        Me.Label14.Name = "Label14"
        Me.Label14.Text = "Pulses per rev."
        '
        'TriggerMode
        '
        Me.TriggerMode.Location = New System.Drawing.Point(775, 422)
        Me.TriggerMode.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.TriggerMode.Name = "TriggerMode"
        Me.TriggerMode.Size = New System.Drawing.Size(70, 20)
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(650, 425)
        Me.Label15.Name = "Label15"
        Me.Label15.Text = "Trigger mode"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(650, 321)
        Me.Label16.Name = "Label16"
        Me.Label16.Text = "GPO1 type"
        '
        'MapSwitch
        '
        Me.MapSwitch.AutoSize = True
        Me.MapSwitch.Location = New System.Drawing.Point(445, 448)
        Me.MapSwitch.Name = "MapSwitch"
        Me.MapSwitch.Text = "Map switch"
        '
        'KickbackEnable
        '
        Me.KickbackEnable.AutoSize = True
        Me.KickbackEnable.Location = New System.Drawing.Point(445, 474)
        Me.KickbackEnable.Name = "KickbackEnable"
        Me.KickbackEnable.Text = "Kickback protection"
        '
        'Gpo1Invert
        '
        Me.Gpo1Invert.AutoSize = True
        Me.Gpo1Invert.Location = New System.Drawing.Point(650, 448)
        Me.Gpo1Invert.Name = "Gpo1Invert"
        Me.Gpo1Invert.Text = "GPO1 invert"
        '
        'ChargeBoost
        '
        Me.ChargeBoost.AutoSize = True
        Me.ChargeBoost.Location = New System.Drawing.Point(650, 474)
        Me.ChargeBoost.Name = "ChargeBoost"
        Me.ChargeBoost.Text = "Charge boost"
        '
        'ComboGPO1
        '
        Me.ComboGPO1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboGPO1.Items.AddRange(New Object() {"Off", "On above RPM 1", "On between RPM 1 and RPM 2"})
        Me.ComboGPO1.Location = New System.Drawing.Point(710, 318)
        Me.ComboGPO1.Name = "ComboGPO1"
        Me.ComboGPO1.Size = New System.Drawing.Size(135, 21)
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(860, 512)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.LabelDevice)
        Me.Controls.Add(Me.LabelDescription)
        Me.Controls.Add(Me.LabelPasswordProtected)
        Me.Controls.Add(Me.GroupBoxMap1)
        Me.Controls.Add(Me.GroupBoxMap2)
        Me.Controls.Add(Me.ChartBox)
        Me.Controls.Add(Me.StaticAngle)
        Me.Controls.Add(Me.RevLimit1)
        Me.Controls.Add(Me.RevLimit2)
        Me.Controls.Add(Me.DelayComp)
        Me.Controls.Add(Me.IgnitionMap)
        Me.Controls.Add(Me.NrIgnPointsMap1)
        Me.Controls.Add(Me.NrIgnPointsMap2)
        Me.Controls.Add(Me.Advance)
        Me.Controls.Add(Me.LobeLength)
        Me.Controls.Add(Me.MinStartingRpm)
        Me.Controls.Add(Me.StartingRetard)
        Me.Controls.Add(Me.Gpo1Rpm1)
        Me.Controls.Add(Me.Gpo1Rpm2)
        Me.Controls.Add(Me.PulsesPerRev)
        Me.Controls.Add(Me.TriggerMode)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.MapSwitch)
        Me.Controls.Add(Me.KickbackEnable)
        Me.Controls.Add(Me.Gpo1Invert)
        Me.Controls.Add(Me.ChargeBoost)
        Me.Controls.Add(Me.ComboGPO1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Form1"
        Me.Text = "DalveLin"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents PortBox As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ConnectMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReadMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WriteMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EnablePasswordMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TestPvCloseMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TestPvOpenMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LabelDevice As System.Windows.Forms.Label
    Friend WithEvents LabelDescription As System.Windows.Forms.Label
    Friend WithEvents LabelPasswordProtected As System.Windows.Forms.Label
    Friend WithEvents GroupBoxMap1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBoxMap2 As System.Windows.Forms.GroupBox
    Friend WithEvents ChartBox As System.Windows.Forms.PictureBox
    Friend WithEvents StaticAngle As System.Windows.Forms.NumericUpDown
    Friend WithEvents RevLimit1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents RevLimit2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents DelayComp As System.Windows.Forms.NumericUpDown
    Friend WithEvents IgnitionMap As System.Windows.Forms.NumericUpDown
    Friend WithEvents NrIgnPointsMap1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NrIgnPointsMap2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Advance As System.Windows.Forms.NumericUpDown
    Friend WithEvents LobeLength As System.Windows.Forms.NumericUpDown
    Friend WithEvents MinStartingRpm As System.Windows.Forms.NumericUpDown
    Friend WithEvents StartingRetard As System.Windows.Forms.NumericUpDown
    Friend WithEvents Gpo1Rpm1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Gpo1Rpm2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents PulsesPerRev As System.Windows.Forms.NumericUpDown
    Friend WithEvents TriggerMode As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents MapSwitch As System.Windows.Forms.CheckBox
    Friend WithEvents KickbackEnable As System.Windows.Forms.CheckBox
    Friend WithEvents Gpo1Invert As System.Windows.Forms.CheckBox
    Friend WithEvents ChargeBoost As System.Windows.Forms.CheckBox
    Friend WithEvents ComboGPO1 As System.Windows.Forms.ComboBox
End Class
