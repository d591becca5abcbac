<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SelectCarrier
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
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.optFedExGround = New System.Windows.Forms.RadioButton
        Me.optOther = New System.Windows.Forms.RadioButton
        Me.optFedExAir = New System.Windows.Forms.RadioButton
        Me.optDHL = New System.Windows.Forms.RadioButton
        Me.optUSPS = New System.Windows.Forms.RadioButton
        Me.optUPS = New System.Windows.Forms.RadioButton
        Me.cmdRunManifest = New System.Windows.Forms.Button
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.optFedExGround)
        Me.GroupBox4.Controls.Add(Me.optOther)
        Me.GroupBox4.Controls.Add(Me.optFedExAir)
        Me.GroupBox4.Controls.Add(Me.optDHL)
        Me.GroupBox4.Controls.Add(Me.optUSPS)
        Me.GroupBox4.Controls.Add(Me.optUPS)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.Color.RoyalBlue
        Me.GroupBox4.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(420, 132)
        Me.GroupBox4.TabIndex = 43
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Select Carrier for Manifest:"
        '
        'optFedExGround
        '
        Me.optFedExGround.AutoSize = True
        Me.optFedExGround.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFedExGround.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.optFedExGround.Location = New System.Drawing.Point(261, 83)
        Me.optFedExGround.Name = "optFedExGround"
        Me.optFedExGround.Size = New System.Drawing.Size(138, 27)
        Me.optFedExGround.TabIndex = 8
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
        Me.optOther.TabIndex = 7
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
        Me.optFedExAir.TabIndex = 6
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
        Me.optDHL.TabIndex = 4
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
        Me.optUSPS.TabIndex = 5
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
        Me.optUPS.TabIndex = 3
        Me.optUPS.TabStop = True
        Me.optUPS.Text = "UPS"
        Me.optUPS.UseVisualStyleBackColor = True
        '
        'cmdRunManifest
        '
        Me.cmdRunManifest.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRunManifest.ForeColor = System.Drawing.Color.Black
        Me.cmdRunManifest.Location = New System.Drawing.Point(35, 161)
        Me.cmdRunManifest.Name = "cmdRunManifest"
        Me.cmdRunManifest.Size = New System.Drawing.Size(189, 36)
        Me.cmdRunManifest.TabIndex = 0
        Me.cmdRunManifest.Text = "Run UPS"
        Me.cmdRunManifest.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.Color.Black
        Me.cmdCancel.Location = New System.Drawing.Point(287, 161)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(124, 36)
        Me.cmdCancel.TabIndex = 1
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'SelectCarrier
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(446, 212)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.cmdRunManifest)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "SelectCarrier"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents optFedExGround As System.Windows.Forms.RadioButton
    Friend WithEvents optOther As System.Windows.Forms.RadioButton
    Friend WithEvents optFedExAir As System.Windows.Forms.RadioButton
    Friend WithEvents optDHL As System.Windows.Forms.RadioButton
    Friend WithEvents optUSPS As System.Windows.Forms.RadioButton
    Friend WithEvents optUPS As System.Windows.Forms.RadioButton
    Friend WithEvents cmdRunManifest As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
End Class
