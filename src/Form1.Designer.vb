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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.txtPath = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.bttnBrowse = New System.Windows.Forms.Button()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.lblyVal = New System.Windows.Forms.Label()
        Me.txtLat1 = New System.Windows.Forms.TextBox()
        Me.txtLon1 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtInt = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmbDatum = New System.Windows.Forms.ComboBox()
        Me.cmbCM = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.bttnStart = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmbType = New System.Windows.Forms.ComboBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtLat2 = New System.Windows.Forms.TextBox()
        Me.txtLon2 = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.lblxVal = New System.Windows.Forms.Label()
        Me.txtStatus = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmbHemi = New System.Windows.Forms.ComboBox()
        Me.SuspendLayout()
        '
        'txtPath
        '
        Me.txtPath.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPath.Location = New System.Drawing.Point(76, 6)
        Me.txtPath.Name = "txtPath"
        Me.txtPath.Size = New System.Drawing.Size(364, 20)
        Me.txtPath.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(58, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Output file:"
        '
        'bttnBrowse
        '
        Me.bttnBrowse.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bttnBrowse.Location = New System.Drawing.Point(446, 4)
        Me.bttnBrowse.Name = "bttnBrowse"
        Me.bttnBrowse.Size = New System.Drawing.Size(75, 23)
        Me.bttnBrowse.TabIndex = 2
        Me.bttnBrowse.Text = "Browse"
        Me.ToolTip1.SetToolTip(Me.bttnBrowse, "Choose a .mif file to create or overwrite," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & ".mid file created using same name.")
        Me.bttnBrowse.UseVisualStyleBackColor = True
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.DefaultExt = "mif"
        Me.SaveFileDialog1.Filter = "MapInfo Interchange File (*.mif)|*.mif"
        Me.SaveFileDialog1.Title = "Choose a .mif file to write to create"
        '
        'lblyVal
        '
        Me.lblyVal.Location = New System.Drawing.Point(10, 35)
        Me.lblyVal.Name = "lblyVal"
        Me.lblyVal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblyVal.Size = New System.Drawing.Size(60, 13)
        Me.lblyVal.TabIndex = 3
        Me.lblyVal.Text = "Latitude:"
        Me.lblyVal.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.lblyVal, "Latitude range in degrees," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "-90° < y < 90°" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Northing range in meters (multip" & _
                "le of 1,000)," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2,000,000 < y < 10,000,000")
        '
        'txtLat1
        '
        Me.txtLat1.Location = New System.Drawing.Point(76, 32)
        Me.txtLat1.Name = "txtLat1"
        Me.txtLat1.Size = New System.Drawing.Size(100, 20)
        Me.txtLat1.TabIndex = 4
        Me.txtLat1.Text = "2000000"
        Me.ToolTip1.SetToolTip(Me.txtLat1, "Latitude range in degrees," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "-90° < y < 90°" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Northing range in meters (multip" & _
                "le of 1,000)," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2,000,000 < y < 10,000,000")
        '
        'txtLon1
        '
        Me.txtLon1.Location = New System.Drawing.Point(76, 56)
        Me.txtLon1.Name = "txtLon1"
        Me.txtLon1.Size = New System.Drawing.Size(100, 20)
        Me.txtLon1.TabIndex = 6
        Me.txtLon1.Text = "450000"
        Me.ToolTip1.SetToolTip(Me.txtLon1, "Longitude range in degrees," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(No limits)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Easting range in meters (multipl" & _
                "e of 1,000)," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "200,000 < y < 1,000,000")
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(309, 35)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(45, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Interval:"
        Me.ToolTip1.SetToolTip(Me.Label4, "Interval for grid lines in minutes," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "must be a divisor of 60" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Interval for g" & _
                "rid lines in meters," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "must be a divisor of 1000")
        '
        'txtInt
        '
        Me.txtInt.Location = New System.Drawing.Point(360, 32)
        Me.txtInt.Name = "txtInt"
        Me.txtInt.Size = New System.Drawing.Size(80, 20)
        Me.txtInt.TabIndex = 9
        Me.txtInt.Text = "1000"
        Me.ToolTip1.SetToolTip(Me.txtInt, "Interval for grid lines in minutes," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "must be a divisor of 60" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Interval for g" & _
                "rid lines in meters," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "must be a divisor of 1000")
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(29, 85)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(41, 13)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "Datum:"
        Me.ToolTip1.SetToolTip(Me.Label6, "Australia Datums" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "12   - AGD66" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "13   - AGD84" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "104 - WGS84" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "116 - GDA94")
        '
        'cmbDatum
        '
        Me.cmbDatum.FormattingEnabled = True
        Me.cmbDatum.Items.AddRange(New Object() {"12", "13", "104", "116"})
        Me.cmbDatum.Location = New System.Drawing.Point(76, 82)
        Me.cmbDatum.Name = "cmbDatum"
        Me.cmbDatum.Size = New System.Drawing.Size(76, 21)
        Me.cmbDatum.TabIndex = 12
        Me.cmbDatum.Text = "12"
        Me.ToolTip1.SetToolTip(Me.cmbDatum, "Australia Datums" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "12   - AGD66" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "13   - AGD84" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "104 - WGS84" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "116 - GDA94")
        '
        'cmbCM
        '
        Me.cmbCM.Enabled = False
        Me.cmbCM.FormattingEnabled = True
        Me.cmbCM.Items.AddRange(New Object() {"117", "123", "129", "135", "141", "147", "153"})
        Me.cmbCM.Location = New System.Drawing.Point(250, 82)
        Me.cmbCM.Name = "cmbCM"
        Me.cmbCM.Size = New System.Drawing.Size(53, 21)
        Me.cmbCM.TabIndex = 13
        Me.cmbCM.Text = "141"
        Me.ToolTip1.SetToolTip(Me.cmbCM, "eg 141 = Zone 54" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "     147 = Zone 55")
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(158, 85)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(86, 13)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "Central Meridian:"
        Me.ToolTip1.SetToolTip(Me.Label7, "eg 141 = Zone 54" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "     147 = Zone 55")
        '
        'bttnStart
        '
        Me.bttnStart.Location = New System.Drawing.Point(446, 80)
        Me.bttnStart.Name = "bttnStart"
        Me.bttnStart.Size = New System.Drawing.Size(75, 23)
        Me.bttnStart.TabIndex = 15
        Me.bttnStart.Text = "Start"
        Me.bttnStart.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(320, 59)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(34, 13)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Type:"
        Me.ToolTip1.SetToolTip(Me.Label5, "Type of grid to create, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Lat/Lon or UTM")
        '
        'cmbType
        '
        Me.cmbType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbType.FormattingEnabled = True
        Me.cmbType.Items.AddRange(New Object() {"Lat/Lon Grid", "UTM Grid"})
        Me.cmbType.Location = New System.Drawing.Point(360, 56)
        Me.cmbType.Name = "cmbType"
        Me.cmbType.Size = New System.Drawing.Size(80, 21)
        Me.cmbType.TabIndex = 16
        Me.ToolTip1.SetToolTip(Me.cmbType, "Type of grid to create, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Lat/Lon or UTM")
        '
        'txtLat2
        '
        Me.txtLat2.Location = New System.Drawing.Point(204, 32)
        Me.txtLat2.Name = "txtLat2"
        Me.txtLat2.Size = New System.Drawing.Size(99, 20)
        Me.txtLat2.TabIndex = 20
        Me.txtLat2.Text = "2500000"
        Me.ToolTip1.SetToolTip(Me.txtLat2, "Latitude range in degrees," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "-90° < y < 90°" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Northing range in meters (multip" & _
                "le of 1,000)," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2,000,000 < y < 10,000,000")
        '
        'txtLon2
        '
        Me.txtLon2.Location = New System.Drawing.Point(204, 56)
        Me.txtLon2.Name = "txtLon2"
        Me.txtLon2.Size = New System.Drawing.Size(99, 20)
        Me.txtLon2.TabIndex = 21
        Me.txtLon2.Text = "350000"
        Me.ToolTip1.SetToolTip(Me.txtLon2, "Longitude range in degrees," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(No limits)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Easting range in meters (multipl" & _
                "e of 1,000)," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "200,000 < y < 1,000,000")
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(446, 30)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 24
        Me.Button1.Text = "Help"
        Me.ToolTip1.SetToolTip(Me.Button1, "Highlight fields for ToolTips")
        Me.Button1.UseVisualStyleBackColor = True
        '
        'lblxVal
        '
        Me.lblxVal.Location = New System.Drawing.Point(10, 59)
        Me.lblxVal.Name = "lblxVal"
        Me.lblxVal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblxVal.Size = New System.Drawing.Size(60, 13)
        Me.lblxVal.TabIndex = 25
        Me.lblxVal.Text = "Longitude:"
        Me.lblxVal.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.lblxVal, "Longitude range in degrees," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(No limits)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Easting range in meters (multipl" & _
                "e of 1,000)," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "200,000 < y < 1,000,000")
        '
        'txtStatus
        '
        Me.txtStatus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtStatus.Location = New System.Drawing.Point(12, 109)
        Me.txtStatus.Name = "txtStatus"
        Me.txtStatus.ReadOnly = True
        Me.txtStatus.Size = New System.Drawing.Size(509, 20)
        Me.txtStatus.TabIndex = 17
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(182, 35)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(16, 13)
        Me.Label8.TabIndex = 22
        Me.Label8.Text = "to"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(182, 59)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(16, 13)
        Me.Label9.TabIndex = 23
        Me.Label9.Text = "to"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(309, 85)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(66, 13)
        Me.Label2.TabIndex = 26
        Me.Label2.Text = "Hemisphere:"
        Me.ToolTip1.SetToolTip(Me.Label2, "Select Hemisphere for UTM grid")
        '
        'cmbHemi
        '
        Me.cmbHemi.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHemi.FormattingEnabled = True
        Me.cmbHemi.Items.AddRange(New Object() {"N", "S"})
        Me.cmbHemi.Location = New System.Drawing.Point(381, 82)
        Me.cmbHemi.Name = "cmbHemi"
        Me.cmbHemi.Size = New System.Drawing.Size(59, 21)
        Me.cmbHemi.TabIndex = 27
        Me.ToolTip1.SetToolTip(Me.cmbHemi, "Select Hemisphere for UTM grid")
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(533, 139)
        Me.Controls.Add(Me.cmbHemi)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblxVal)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtLon2)
        Me.Controls.Add(Me.txtLat2)
        Me.Controls.Add(Me.txtStatus)
        Me.Controls.Add(Me.cmbType)
        Me.Controls.Add(Me.bttnStart)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.cmbCM)
        Me.Controls.Add(Me.cmbDatum)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtInt)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtLon1)
        Me.Controls.Add(Me.txtLat1)
        Me.Controls.Add(Me.lblyVal)
        Me.Controls.Add(Me.bttnBrowse)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtPath)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(800, 173)
        Me.MinimumSize = New System.Drawing.Size(541, 173)
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "GridSolve"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtPath As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents bttnBrowse As System.Windows.Forms.Button
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents lblyVal As System.Windows.Forms.Label
    Friend WithEvents txtLat1 As System.Windows.Forms.TextBox
    Friend WithEvents txtLon1 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtInt As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmbDatum As System.Windows.Forms.ComboBox
    Friend WithEvents cmbCM As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents bttnStart As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmbType As System.Windows.Forms.ComboBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents txtStatus As System.Windows.Forms.TextBox
    Friend WithEvents txtLat2 As System.Windows.Forms.TextBox
    Friend WithEvents txtLon2 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents lblxVal As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbHemi As System.Windows.Forms.ComboBox

End Class
