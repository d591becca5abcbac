<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DropOffCompensation_Setup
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
        Me.components = New System.ComponentModel.Container
        Me.grb = New System.Windows.Forms.GroupBox
        Me.cmdChangeCarrier = New System.Windows.Forms.Button
        Me.txtOtherGroundComp = New System.Windows.Forms.TextBox
        Me.txtOtherAirComp = New System.Windows.Forms.TextBox
        Me.lblOther = New System.Windows.Forms.Label
        Me.txtDHLGroundComp = New System.Windows.Forms.TextBox
        Me.txtDHLAirComp = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtFedExGroundComp = New System.Windows.Forms.TextBox
        Me.txtFedExAirComp = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtUPSGroundComp = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtUPSAirComp = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.cmdSave = New System.Windows.Forms.Button
        Me.cmdExit = New System.Windows.Forms.Button
        Me.cmdUpdate = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.grb.SuspendLayout()
        Me.SuspendLayout()
        '
        'grb
        '
        Me.grb.Controls.Add(Me.cmdChangeCarrier)
        Me.grb.Controls.Add(Me.txtOtherGroundComp)
        Me.grb.Controls.Add(Me.txtOtherAirComp)
        Me.grb.Controls.Add(Me.lblOther)
        Me.grb.Controls.Add(Me.txtDHLGroundComp)
        Me.grb.Controls.Add(Me.txtDHLAirComp)
        Me.grb.Controls.Add(Me.Label4)
        Me.grb.Controls.Add(Me.txtFedExGroundComp)
        Me.grb.Controls.Add(Me.txtFedExAirComp)
        Me.grb.Controls.Add(Me.Label3)
        Me.grb.Controls.Add(Me.txtUPSGroundComp)
        Me.grb.Controls.Add(Me.Label2)
        Me.grb.Controls.Add(Me.Label1)
        Me.grb.Controls.Add(Me.txtUPSAirComp)
        Me.grb.Controls.Add(Me.Label6)
        Me.grb.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grb.ForeColor = System.Drawing.Color.RoyalBlue
        Me.grb.Location = New System.Drawing.Point(12, 12)
        Me.grb.Name = "grb"
        Me.grb.Size = New System.Drawing.Size(600, 260)
        Me.grb.TabIndex = 37
        Me.grb.TabStop = False
        Me.grb.Text = "Specify Drop Off Compensation for Each Carrier:"
        '
        'cmdChangeCarrier
        '
        Me.cmdChangeCarrier.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdChangeCarrier.ForeColor = System.Drawing.Color.Black
        Me.cmdChangeCarrier.Location = New System.Drawing.Point(39, 224)
        Me.cmdChangeCarrier.Name = "cmdChangeCarrier"
        Me.cmdChangeCarrier.Size = New System.Drawing.Size(108, 26)
        Me.cmdChangeCarrier.TabIndex = 48
        Me.cmdChangeCarrier.Text = "change carrier"
        Me.cmdChangeCarrier.UseVisualStyleBackColor = True
        '
        'txtOtherGroundComp
        '
        Me.txtOtherGroundComp.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOtherGroundComp.ForeColor = System.Drawing.Color.Green
        Me.txtOtherGroundComp.Location = New System.Drawing.Point(410, 195)
        Me.txtOtherGroundComp.Name = "txtOtherGroundComp"
        Me.txtOtherGroundComp.Size = New System.Drawing.Size(74, 29)
        Me.txtOtherGroundComp.TabIndex = 9
        Me.txtOtherGroundComp.Text = "$0.00"
        Me.txtOtherGroundComp.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtOtherAirComp
        '
        Me.txtOtherAirComp.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOtherAirComp.ForeColor = System.Drawing.Color.Green
        Me.txtOtherAirComp.Location = New System.Drawing.Point(191, 195)
        Me.txtOtherAirComp.Name = "txtOtherAirComp"
        Me.txtOtherAirComp.Size = New System.Drawing.Size(74, 29)
        Me.txtOtherAirComp.TabIndex = 8
        Me.txtOtherAirComp.Text = "$0.00"
        Me.txtOtherAirComp.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblOther
        '
        Me.lblOther.AutoSize = True
        Me.lblOther.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOther.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lblOther.Location = New System.Drawing.Point(46, 198)
        Me.lblOther.Name = "lblOther"
        Me.lblOther.Size = New System.Drawing.Size(52, 23)
        Me.lblOther.TabIndex = 47
        Me.lblOther.Text = "Other"
        '
        'txtDHLGroundComp
        '
        Me.txtDHLGroundComp.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDHLGroundComp.ForeColor = System.Drawing.Color.Green
        Me.txtDHLGroundComp.Location = New System.Drawing.Point(410, 154)
        Me.txtDHLGroundComp.Name = "txtDHLGroundComp"
        Me.txtDHLGroundComp.Size = New System.Drawing.Size(74, 29)
        Me.txtDHLGroundComp.TabIndex = 5
        Me.txtDHLGroundComp.Text = "$0.00"
        Me.txtDHLGroundComp.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtDHLGroundComp.Visible = False
        '
        'txtDHLAirComp
        '
        Me.txtDHLAirComp.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDHLAirComp.ForeColor = System.Drawing.Color.Green
        Me.txtDHLAirComp.Location = New System.Drawing.Point(191, 154)
        Me.txtDHLAirComp.Name = "txtDHLAirComp"
        Me.txtDHLAirComp.Size = New System.Drawing.Size(74, 29)
        Me.txtDHLAirComp.TabIndex = 4
        Me.txtDHLAirComp.Text = "$0.00"
        Me.txtDHLAirComp.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label4.Location = New System.Drawing.Point(46, 157)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(42, 23)
        Me.Label4.TabIndex = 41
        Me.Label4.Text = "DHL"
        '
        'txtFedExGroundComp
        '
        Me.txtFedExGroundComp.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFedExGroundComp.ForeColor = System.Drawing.Color.Green
        Me.txtFedExGroundComp.Location = New System.Drawing.Point(410, 114)
        Me.txtFedExGroundComp.Name = "txtFedExGroundComp"
        Me.txtFedExGroundComp.Size = New System.Drawing.Size(74, 29)
        Me.txtFedExGroundComp.TabIndex = 3
        Me.txtFedExGroundComp.Text = "$0.00"
        Me.txtFedExGroundComp.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtFedExAirComp
        '
        Me.txtFedExAirComp.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFedExAirComp.ForeColor = System.Drawing.Color.Green
        Me.txtFedExAirComp.Location = New System.Drawing.Point(191, 114)
        Me.txtFedExAirComp.Name = "txtFedExAirComp"
        Me.txtFedExAirComp.Size = New System.Drawing.Size(74, 29)
        Me.txtFedExAirComp.TabIndex = 2
        Me.txtFedExAirComp.Text = "$0.00"
        Me.txtFedExAirComp.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label3.Location = New System.Drawing.Point(46, 117)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(58, 23)
        Me.Label3.TabIndex = 38
        Me.Label3.Text = "FedEx"
        '
        'txtUPSGroundComp
        '
        Me.txtUPSGroundComp.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUPSGroundComp.ForeColor = System.Drawing.Color.Green
        Me.txtUPSGroundComp.Location = New System.Drawing.Point(410, 75)
        Me.txtUPSGroundComp.Name = "txtUPSGroundComp"
        Me.txtUPSGroundComp.Size = New System.Drawing.Size(74, 29)
        Me.txtUPSGroundComp.TabIndex = 1
        Me.txtUPSGroundComp.Text = "$0.00"
        Me.txtUPSGroundComp.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label2.Location = New System.Drawing.Point(364, 35)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(183, 23)
        Me.Label2.TabIndex = 36
        Me.Label2.Text = "Ground Compensation"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label1.Location = New System.Drawing.Point(155, 35)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(146, 23)
        Me.Label1.TabIndex = 35
        Me.Label1.Text = "Air Compensation"
        '
        'txtUPSAirComp
        '
        Me.txtUPSAirComp.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUPSAirComp.ForeColor = System.Drawing.Color.Green
        Me.txtUPSAirComp.Location = New System.Drawing.Point(191, 75)
        Me.txtUPSAirComp.Name = "txtUPSAirComp"
        Me.txtUPSAirComp.Size = New System.Drawing.Size(74, 29)
        Me.txtUPSAirComp.TabIndex = 0
        Me.txtUPSAirComp.Text = "$0.00"
        Me.txtUPSAirComp.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label6.Location = New System.Drawing.Point(46, 78)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(41, 23)
        Me.Label6.TabIndex = 33
        Me.Label6.Text = "UPS"
        '
        'cmdSave
        '
        Me.cmdSave.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ForeColor = System.Drawing.Color.Black
        Me.cmdSave.Location = New System.Drawing.Point(297, 291)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(138, 42)
        Me.cmdSave.TabIndex = 10
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        'cmdExit
        '
        Me.cmdExit.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExit.ForeColor = System.Drawing.Color.Black
        Me.cmdExit.Location = New System.Drawing.Point(477, 291)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(135, 42)
        Me.cmdExit.TabIndex = 11
        Me.cmdExit.Text = "Exit"
        Me.cmdExit.UseVisualStyleBackColor = True
        '
        'cmdUpdate
        '
        Me.cmdUpdate.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUpdate.ForeColor = System.Drawing.Color.Black
        Me.cmdUpdate.Location = New System.Drawing.Point(12, 291)
        Me.cmdUpdate.Name = "cmdUpdate"
        Me.cmdUpdate.Size = New System.Drawing.Size(212, 42)
        Me.cmdUpdate.TabIndex = 38
        Me.cmdUpdate.Text = "Update Previous"
        Me.cmdUpdate.UseVisualStyleBackColor = True
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        '
        'DropOffCompensation_Setup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(632, 352)
        Me.Controls.Add(Me.cmdUpdate)
        Me.Controls.Add(Me.cmdExit)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.grb)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DropOffCompensation_Setup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Drop Off Compensation Setup"
        Me.grb.ResumeLayout(False)
        Me.grb.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grb As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtOtherGroundComp As System.Windows.Forms.TextBox
    Friend WithEvents txtOtherAirComp As System.Windows.Forms.TextBox
    Friend WithEvents lblOther As System.Windows.Forms.Label
    Friend WithEvents txtDHLGroundComp As System.Windows.Forms.TextBox
    Friend WithEvents txtDHLAirComp As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtFedExGroundComp As System.Windows.Forms.TextBox
    Friend WithEvents txtFedExAirComp As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtUPSGroundComp As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtUPSAirComp As System.Windows.Forms.TextBox
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents cmdUpdate As System.Windows.Forms.Button
    Friend WithEvents cmdChangeCarrier As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
