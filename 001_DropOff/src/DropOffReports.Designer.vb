<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DropOffReports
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.picDropOffCompensations = New System.Windows.Forms.PictureBox
        Me.lklDropOffCompensations = New System.Windows.Forms.LinkLabel
        Me.cmbCarrier = New System.Windows.Forms.ComboBox
        Me.cmbCustomerName = New System.Windows.Forms.ComboBox
        Me.picCustomerProdReport = New System.Windows.Forms.PictureBox
        Me.lklCustomerProdReport = New System.Windows.Forms.LinkLabel
        Me.picManifest = New System.Windows.Forms.PictureBox
        Me.picDropOff = New System.Windows.Forms.PictureBox
        Me.lklManifest = New System.Windows.Forms.LinkLabel
        Me.lklDropOff = New System.Windows.Forms.LinkLabel
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.grb = New System.Windows.Forms.GroupBox
        Me.chkRemeberDates = New System.Windows.Forms.CheckBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.dtpTo = New System.Windows.Forms.DateTimePicker
        Me.Label6 = New System.Windows.Forms.Label
        Me.dtpFrom = New System.Windows.Forms.DateTimePicker
        Me.cmdExit = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        CType(Me.picDropOffCompensations, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCustomerProdReport, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picManifest, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDropOff, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grb.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.picDropOffCompensations)
        Me.GroupBox1.Controls.Add(Me.lklDropOffCompensations)
        Me.GroupBox1.Controls.Add(Me.cmbCarrier)
        Me.GroupBox1.Controls.Add(Me.cmbCustomerName)
        Me.GroupBox1.Controls.Add(Me.picCustomerProdReport)
        Me.GroupBox1.Controls.Add(Me.lklCustomerProdReport)
        Me.GroupBox1.Controls.Add(Me.picManifest)
        Me.GroupBox1.Controls.Add(Me.picDropOff)
        Me.GroupBox1.Controls.Add(Me.lklManifest)
        Me.GroupBox1.Controls.Add(Me.lklDropOff)
        Me.GroupBox1.Controls.Add(Me.PictureBox1)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.RoyalBlue
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(392, 309)
        Me.GroupBox1.TabIndex = 40
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Click Report Link to Run:"
        '
        'picDropOffCompensations
        '
        Me.picDropOffCompensations.Image = My.Resources.Resources.Reports_icon
        Me.picDropOffCompensations.Location = New System.Drawing.Point(6, 238)
        Me.picDropOffCompensations.Name = "picDropOffCompensations"
        Me.picDropOffCompensations.Size = New System.Drawing.Size(59, 62)
        Me.picDropOffCompensations.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picDropOffCompensations.TabIndex = 61
        Me.picDropOffCompensations.TabStop = False
        '
        'lklDropOffCompensations
        '
        Me.lklDropOffCompensations.AutoSize = True
        Me.lklDropOffCompensations.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lklDropOffCompensations.ForeColor = System.Drawing.Color.SaddleBrown
        Me.lklDropOffCompensations.LinkColor = System.Drawing.Color.RoyalBlue
        Me.lklDropOffCompensations.Location = New System.Drawing.Point(71, 257)
        Me.lklDropOffCompensations.Name = "lklDropOffCompensations"
        Me.lklDropOffCompensations.Size = New System.Drawing.Size(188, 23)
        Me.lklDropOffCompensations.TabIndex = 60
        Me.lklDropOffCompensations.TabStop = True
        Me.lklDropOffCompensations.Text = "Drop Off Compensation"
        '
        'cmbCarrier
        '
        Me.cmbCarrier.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbCarrier.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbCarrier.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCarrier.ForeColor = System.Drawing.Color.Navy
        Me.cmbCarrier.FormattingEnabled = True
        Me.cmbCarrier.Location = New System.Drawing.Point(75, 132)
        Me.cmbCarrier.Name = "cmbCarrier"
        Me.cmbCarrier.Size = New System.Drawing.Size(168, 31)
        Me.cmbCarrier.TabIndex = 59
        Me.cmbCarrier.Text = "Select Carrier"
        '
        'cmbCustomerName
        '
        Me.cmbCustomerName.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbCustomerName.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbCustomerName.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCustomerName.ForeColor = System.Drawing.Color.Navy
        Me.cmbCustomerName.FormattingEnabled = True
        Me.cmbCustomerName.Items.AddRange(New Object() {"Male", "Female"})
        Me.cmbCustomerName.Location = New System.Drawing.Point(161, 204)
        Me.cmbCustomerName.Name = "cmbCustomerName"
        Me.cmbCustomerName.Size = New System.Drawing.Size(211, 31)
        Me.cmbCustomerName.TabIndex = 58
        Me.cmbCustomerName.Text = "Select Customer Name"
        '
        'picCustomerProdReport
        '
        Me.picCustomerProdReport.Image = My.Resources.Resources.Reports_icon
        Me.picCustomerProdReport.Location = New System.Drawing.Point(6, 170)
        Me.picCustomerProdReport.Name = "picCustomerProdReport"
        Me.picCustomerProdReport.Size = New System.Drawing.Size(59, 62)
        Me.picCustomerProdReport.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picCustomerProdReport.TabIndex = 53
        Me.picCustomerProdReport.TabStop = False
        '
        'lklCustomerProdReport
        '
        Me.lklCustomerProdReport.AutoSize = True
        Me.lklCustomerProdReport.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold)
        Me.lklCustomerProdReport.ForeColor = System.Drawing.Color.RoyalBlue
        Me.lklCustomerProdReport.LinkColor = System.Drawing.Color.RoyalBlue
        Me.lklCustomerProdReport.Location = New System.Drawing.Point(71, 178)
        Me.lklCustomerProdReport.Name = "lklCustomerProdReport"
        Me.lklCustomerProdReport.Size = New System.Drawing.Size(172, 46)
        Me.lklCustomerProdReport.TabIndex = 52
        Me.lklCustomerProdReport.TabStop = True
        Me.lklCustomerProdReport.Text = "Production Report by" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Customer:"
        '
        'picManifest
        '
        Me.picManifest.Image = My.Resources.Resources.Reports_icon
        Me.picManifest.Location = New System.Drawing.Point(6, 102)
        Me.picManifest.Name = "picManifest"
        Me.picManifest.Size = New System.Drawing.Size(59, 62)
        Me.picManifest.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picManifest.TabIndex = 51
        Me.picManifest.TabStop = False
        '
        'picDropOff
        '
        Me.picDropOff.Image = My.Resources.Resources.Reports_icon
        Me.picDropOff.Location = New System.Drawing.Point(6, 34)
        Me.picDropOff.Name = "picDropOff"
        Me.picDropOff.Size = New System.Drawing.Size(59, 62)
        Me.picDropOff.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picDropOff.TabIndex = 50
        Me.picDropOff.TabStop = False
        '
        'lklManifest
        '
        Me.lklManifest.AutoSize = True
        Me.lklManifest.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold)
        Me.lklManifest.ForeColor = System.Drawing.Color.RoyalBlue
        Me.lklManifest.LinkColor = System.Drawing.Color.RoyalBlue
        Me.lklManifest.Location = New System.Drawing.Point(71, 106)
        Me.lklManifest.Name = "lklManifest"
        Me.lklManifest.Size = New System.Drawing.Size(133, 23)
        Me.lklManifest.TabIndex = 48
        Me.lklManifest.TabStop = True
        Me.lklManifest.Text = "Reprint Manifest"
        '
        'lklDropOff
        '
        Me.lklDropOff.AutoSize = True
        Me.lklDropOff.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lklDropOff.ForeColor = System.Drawing.Color.SaddleBrown
        Me.lklDropOff.LinkColor = System.Drawing.Color.RoyalBlue
        Me.lklDropOff.Location = New System.Drawing.Point(71, 53)
        Me.lklDropOff.Name = "lklDropOff"
        Me.lklDropOff.Size = New System.Drawing.Size(73, 23)
        Me.lklDropOff.TabIndex = 47
        Me.lklDropOff.TabStop = True
        Me.lklDropOff.Text = "Drop Off"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.Mimetypes_package_x_generic_icon
        Me.PictureBox1.Location = New System.Drawing.Point(258, 18)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(128, 128)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 57
        Me.PictureBox1.TabStop = False
        '
        'grb
        '
        Me.grb.Controls.Add(Me.chkRemeberDates)
        Me.grb.Controls.Add(Me.Label1)
        Me.grb.Controls.Add(Me.dtpTo)
        Me.grb.Controls.Add(Me.Label6)
        Me.grb.Controls.Add(Me.dtpFrom)
        Me.grb.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grb.ForeColor = System.Drawing.Color.RoyalBlue
        Me.grb.Location = New System.Drawing.Point(12, 327)
        Me.grb.Name = "grb"
        Me.grb.Size = New System.Drawing.Size(392, 128)
        Me.grb.TabIndex = 41
        Me.grb.TabStop = False
        Me.grb.Text = "Check to Enable Date Range:"
        '
        'chkRemeberDates
        '
        Me.chkRemeberDates.AutoSize = True
        Me.chkRemeberDates.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkRemeberDates.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.chkRemeberDates.Location = New System.Drawing.Point(295, 49)
        Me.chkRemeberDates.Name = "chkRemeberDates"
        Me.chkRemeberDates.Size = New System.Drawing.Size(91, 44)
        Me.chkRemeberDates.TabIndex = 58
        Me.chkRemeberDates.Text = "Remember" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Dates"
        Me.chkRemeberDates.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label1.Location = New System.Drawing.Point(30, 80)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(35, 23)
        Me.Label1.TabIndex = 57
        Me.Label1.Text = "To:"
        '
        'dtpTo
        '
        Me.dtpTo.CalendarForeColor = System.Drawing.Color.DarkSlateGray
        Me.dtpTo.CalendarTitleForeColor = System.Drawing.Color.Navy
        Me.dtpTo.Checked = False
        Me.dtpTo.CustomFormat = "MMMM dd, yyyy"
        Me.dtpTo.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpTo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpTo.Location = New System.Drawing.Point(75, 77)
        Me.dtpTo.Name = "dtpTo"
        Me.dtpTo.ShowCheckBox = True
        Me.dtpTo.Size = New System.Drawing.Size(210, 29)
        Me.dtpTo.TabIndex = 56
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label6.Location = New System.Drawing.Point(14, 35)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(55, 23)
        Me.Label6.TabIndex = 55
        Me.Label6.Text = "From:"
        '
        'dtpFrom
        '
        Me.dtpFrom.CalendarForeColor = System.Drawing.Color.DarkSlateGray
        Me.dtpFrom.CalendarTitleForeColor = System.Drawing.Color.Navy
        Me.dtpFrom.Checked = False
        Me.dtpFrom.CustomFormat = "MMMM dd, yyyy"
        Me.dtpFrom.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFrom.Location = New System.Drawing.Point(75, 32)
        Me.dtpFrom.Name = "dtpFrom"
        Me.dtpFrom.ShowCheckBox = True
        Me.dtpFrom.Size = New System.Drawing.Size(210, 29)
        Me.dtpFrom.TabIndex = 54
        '
        'cmdExit
        '
        Me.cmdExit.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExit.ForeColor = System.Drawing.Color.Black
        Me.cmdExit.Location = New System.Drawing.Point(286, 463)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(98, 42)
        Me.cmdExit.TabIndex = 42
        Me.cmdExit.Text = "Exit"
        Me.cmdExit.UseVisualStyleBackColor = True
        '
        'DropOffReports
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(418, 516)
        Me.Controls.Add(Me.cmdExit)
        Me.Controls.Add(Me.grb)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DropOffReports"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Drop Off Reports"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.picDropOffCompensations, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCustomerProdReport, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picManifest, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDropOff, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grb.ResumeLayout(False)
        Me.grb.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents picCustomerProdReport As System.Windows.Forms.PictureBox
    Friend WithEvents lklCustomerProdReport As System.Windows.Forms.LinkLabel
    Friend WithEvents picManifest As System.Windows.Forms.PictureBox
    Friend WithEvents picDropOff As System.Windows.Forms.PictureBox
    Friend WithEvents lklManifest As System.Windows.Forms.LinkLabel
    Friend WithEvents lklDropOff As System.Windows.Forms.LinkLabel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents grb As System.Windows.Forms.GroupBox
    Friend WithEvents chkRemeberDates As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtpTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents dtpFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents cmbCarrier As System.Windows.Forms.ComboBox
    Friend WithEvents cmbCustomerName As System.Windows.Forms.ComboBox
    Friend WithEvents picDropOffCompensations As System.Windows.Forms.PictureBox
    Friend WithEvents lklDropOffCompensations As System.Windows.Forms.LinkLabel
End Class
