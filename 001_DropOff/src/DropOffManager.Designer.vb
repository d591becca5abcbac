<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DropOffManager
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
        Me.grbCustomer = New System.Windows.Forms.GroupBox
        Me.txtCustomerName = New System.Windows.Forms.TextBox
        Me.grbCarrier = New System.Windows.Forms.GroupBox
        Me.optFedExGround = New System.Windows.Forms.RadioButton
        Me.optOther = New System.Windows.Forms.RadioButton
        Me.optFedExAir = New System.Windows.Forms.RadioButton
        Me.optDHL = New System.Windows.Forms.RadioButton
        Me.optUSPS = New System.Windows.Forms.RadioButton
        Me.optUPS = New System.Windows.Forms.RadioButton
        Me.cmdDropOff = New System.Windows.Forms.Button
        Me.cmdManifest = New System.Windows.Forms.Button
        Me.cmdReports = New System.Windows.Forms.Button
        Me.cmdSetup = New System.Windows.Forms.Button
        Me.cmdExit = New System.Windows.Forms.Button
        Me.chkAir = New System.Windows.Forms.CheckBox
        Me.grbCustomer.SuspendLayout()
        Me.grbCarrier.SuspendLayout()
        Me.SuspendLayout()
        '
        'grbCustomer
        '
        Me.grbCustomer.Controls.Add(Me.txtCustomerName)
        Me.grbCustomer.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbCustomer.ForeColor = System.Drawing.Color.RoyalBlue
        Me.grbCustomer.Location = New System.Drawing.Point(12, 12)
        Me.grbCustomer.Name = "grbCustomer"
        Me.grbCustomer.Size = New System.Drawing.Size(420, 72)
        Me.grbCustomer.TabIndex = 0
        Me.grbCustomer.TabStop = False
        Me.grbCustomer.Text = "Customer Name:"
        '
        'txtCustomerName
        '
        Me.txtCustomerName.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCustomerName.ForeColor = System.Drawing.Color.Navy
        Me.txtCustomerName.Location = New System.Drawing.Point(22, 28)
        Me.txtCustomerName.Name = "txtCustomerName"
        Me.txtCustomerName.Size = New System.Drawing.Size(377, 29)
        Me.txtCustomerName.TabIndex = 0
        '
        'grbCarrier
        '
        Me.grbCarrier.Controls.Add(Me.optFedExGround)
        Me.grbCarrier.Controls.Add(Me.optOther)
        Me.grbCarrier.Controls.Add(Me.optFedExAir)
        Me.grbCarrier.Controls.Add(Me.optDHL)
        Me.grbCarrier.Controls.Add(Me.optUSPS)
        Me.grbCarrier.Controls.Add(Me.optUPS)
        Me.grbCarrier.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbCarrier.ForeColor = System.Drawing.Color.RoyalBlue
        Me.grbCarrier.Location = New System.Drawing.Point(12, 90)
        Me.grbCarrier.Name = "grbCarrier"
        Me.grbCarrier.Size = New System.Drawing.Size(420, 132)
        Me.grbCarrier.TabIndex = 1
        Me.grbCarrier.TabStop = False
        Me.grbCarrier.Text = "Carrier:"
        '
        'optFedExGround
        '
        Me.optFedExGround.AutoSize = True
        Me.optFedExGround.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFedExGround.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.optFedExGround.Location = New System.Drawing.Point(261, 83)
        Me.optFedExGround.Name = "optFedExGround"
        Me.optFedExGround.Size = New System.Drawing.Size(138, 27)
        Me.optFedExGround.TabIndex = 5
        Me.optFedExGround.Text = "FedEx Ground"
        Me.optFedExGround.UseVisualStyleBackColor = True
        '
        'optOther
        '
        Me.optOther.AutoSize = True
        Me.optOther.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optOther.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.optOther.Location = New System.Drawing.Point(261, 40)
        Me.optOther.Name = "optOther"
        Me.optOther.Size = New System.Drawing.Size(70, 27)
        Me.optOther.TabIndex = 2
        Me.optOther.Text = "Other"
        Me.optOther.UseVisualStyleBackColor = True
        '
        'optFedExAir
        '
        Me.optFedExAir.AutoSize = True
        Me.optFedExAir.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFedExAir.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.optFedExAir.Location = New System.Drawing.Point(121, 83)
        Me.optFedExAir.Name = "optFedExAir"
        Me.optFedExAir.Size = New System.Drawing.Size(101, 27)
        Me.optFedExAir.TabIndex = 4
        Me.optFedExAir.Text = "FedEx Air"
        Me.optFedExAir.UseVisualStyleBackColor = True
        '
        'optDHL
        '
        Me.optDHL.AutoSize = True
        Me.optDHL.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optDHL.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.optDHL.Location = New System.Drawing.Point(22, 83)
        Me.optDHL.Name = "optDHL"
        Me.optDHL.Size = New System.Drawing.Size(60, 27)
        Me.optDHL.TabIndex = 3
        Me.optDHL.Text = "DHL"
        Me.optDHL.UseVisualStyleBackColor = True
        '
        'optUSPS
        '
        Me.optUSPS.AutoSize = True
        Me.optUSPS.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optUSPS.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.optUSPS.Location = New System.Drawing.Point(121, 40)
        Me.optUSPS.Name = "optUSPS"
        Me.optUSPS.Size = New System.Drawing.Size(69, 27)
        Me.optUSPS.TabIndex = 1
        Me.optUSPS.Text = "USPS"
        Me.optUSPS.UseVisualStyleBackColor = True
        '
        'optUPS
        '
        Me.optUPS.AutoSize = True
        Me.optUPS.Checked = True
        Me.optUPS.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optUPS.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.optUPS.Location = New System.Drawing.Point(23, 40)
        Me.optUPS.Name = "optUPS"
        Me.optUPS.Size = New System.Drawing.Size(59, 27)
        Me.optUPS.TabIndex = 0
        Me.optUPS.TabStop = True
        Me.optUPS.Text = "UPS"
        Me.optUPS.UseVisualStyleBackColor = True
        '
        'cmdDropOff
        '
        Me.cmdDropOff.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDropOff.ForeColor = System.Drawing.Color.Black
        Me.cmdDropOff.Location = New System.Drawing.Point(12, 234)
        Me.cmdDropOff.Name = "cmdDropOff"
        Me.cmdDropOff.Size = New System.Drawing.Size(420, 42)
        Me.cmdDropOff.TabIndex = 2
        Me.cmdDropOff.Text = "Drop Off Package"
        Me.cmdDropOff.UseVisualStyleBackColor = True
        '
        'cmdManifest
        '
        Me.cmdManifest.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdManifest.ForeColor = System.Drawing.Color.Black
        Me.cmdManifest.Location = New System.Drawing.Point(12, 290)
        Me.cmdManifest.Name = "cmdManifest"
        Me.cmdManifest.Size = New System.Drawing.Size(135, 42)
        Me.cmdManifest.TabIndex = 3
        Me.cmdManifest.Text = "Manifest"
        Me.cmdManifest.UseVisualStyleBackColor = True
        '
        'cmdReports
        '
        Me.cmdReports.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdReports.ForeColor = System.Drawing.Color.Black
        Me.cmdReports.Location = New System.Drawing.Point(155, 290)
        Me.cmdReports.Name = "cmdReports"
        Me.cmdReports.Size = New System.Drawing.Size(135, 42)
        Me.cmdReports.TabIndex = 4
        Me.cmdReports.Text = "Reports"
        Me.cmdReports.UseVisualStyleBackColor = True
        '
        'cmdSetup
        '
        Me.cmdSetup.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSetup.ForeColor = System.Drawing.Color.Black
        Me.cmdSetup.Location = New System.Drawing.Point(297, 290)
        Me.cmdSetup.Name = "cmdSetup"
        Me.cmdSetup.Size = New System.Drawing.Size(135, 42)
        Me.cmdSetup.TabIndex = 5
        Me.cmdSetup.Text = "Compensation"
        Me.cmdSetup.UseVisualStyleBackColor = True
        '
        'cmdExit
        '
        Me.cmdExit.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExit.ForeColor = System.Drawing.Color.Black
        Me.cmdExit.Location = New System.Drawing.Point(297, 346)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(135, 42)
        Me.cmdExit.TabIndex = 6
        Me.cmdExit.Text = "Exit"
        Me.cmdExit.UseVisualStyleBackColor = True
        '
        'chkAir
        '
        Me.chkAir.AutoSize = True
        Me.chkAir.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAir.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.chkAir.Location = New System.Drawing.Point(22, 353)
        Me.chkAir.Name = "chkAir"
        Me.chkAir.TabIndex = 7
        Me.chkAir.Text = "UPS / Other by Air"
        Me.chkAir.UseVisualStyleBackColor = True
        '
        'DropOffManager
        '
        Me.AcceptButton = Me.cmdDropOff
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(446, 402)
        Me.Controls.Add(Me.chkAir)
        Me.Controls.Add(Me.cmdExit)
        Me.Controls.Add(Me.cmdSetup)
        Me.Controls.Add(Me.cmdReports)
        Me.Controls.Add(Me.cmdManifest)
        Me.Controls.Add(Me.cmdDropOff)
        Me.Controls.Add(Me.grbCarrier)
        Me.Controls.Add(Me.grbCustomer)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "DropOffManager"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Drop Off Manager"
        Me.grbCustomer.ResumeLayout(False)
        Me.grbCustomer.PerformLayout()
        Me.grbCarrier.ResumeLayout(False)
        Me.grbCarrier.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grbCustomer As System.Windows.Forms.GroupBox
    Friend WithEvents txtCustomerName As System.Windows.Forms.TextBox
    Friend WithEvents grbCarrier As System.Windows.Forms.GroupBox
    Friend WithEvents optFedExGround As System.Windows.Forms.RadioButton
    Friend WithEvents optOther As System.Windows.Forms.RadioButton
    Friend WithEvents optFedExAir As System.Windows.Forms.RadioButton
    Friend WithEvents optDHL As System.Windows.Forms.RadioButton
    Friend WithEvents optUSPS As System.Windows.Forms.RadioButton
    Friend WithEvents optUPS As System.Windows.Forms.RadioButton
    Friend WithEvents cmdDropOff As System.Windows.Forms.Button
    Friend WithEvents cmdManifest As System.Windows.Forms.Button
    Friend WithEvents cmdReports As System.Windows.Forms.Button
    Friend WithEvents cmdSetup As System.Windows.Forms.Button
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents chkAir As System.Windows.Forms.CheckBox
End Class
