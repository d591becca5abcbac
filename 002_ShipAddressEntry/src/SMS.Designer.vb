<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SMS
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
        Me.grbCountry = New System.Windows.Forms.GroupBox
        Me.cmbCellCarrier = New System.Windows.Forms.ComboBox
        Me.picSMS = New System.Windows.Forms.PictureBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.txtCellDomain = New System.Windows.Forms.MaskedTextBox
        Me.txtCellPhone = New System.Windows.Forms.MaskedTextBox
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.cmdSave = New System.Windows.Forms.Button
        Me.grbCountry.SuspendLayout()
        CType(Me.picSMS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        Me.SuspendLayout()
        '
        'grbCountry
        '
        Me.grbCountry.Controls.Add(Me.cmbCellCarrier)
        Me.grbCountry.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbCountry.ForeColor = System.Drawing.Color.RoyalBlue
        Me.grbCountry.Location = New System.Drawing.Point(12, 12)
        Me.grbCountry.Name = "grbCountry"
        Me.grbCountry.Size = New System.Drawing.Size(324, 57)
        Me.grbCountry.TabIndex = 10
        Me.grbCountry.TabStop = False
        Me.grbCountry.Text = "Cell Phone Carrier:"
        '
        'cmbCellCarrier
        '
        Me.cmbCellCarrier.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbCellCarrier.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbCellCarrier.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCellCarrier.ForeColor = System.Drawing.Color.Navy
        Me.cmbCellCarrier.FormattingEnabled = True
        Me.cmbCellCarrier.Items.AddRange(New Object() {""})
        Me.cmbCellCarrier.Location = New System.Drawing.Point(6, 20)
        Me.cmbCellCarrier.Name = "cmbCellCarrier"
        Me.cmbCellCarrier.Size = New System.Drawing.Size(310, 31)
        Me.cmbCellCarrier.TabIndex = 0
        Me.cmbCellCarrier.Text = "Cricket Wireless"
        '
        'picSMS
        '
        Me.picSMS.Image = Global.ShipAddressEntry.My.Resources.Resources.SMS_icon1
        Me.picSMS.Location = New System.Drawing.Point(342, 12)
        Me.picSMS.Name = "picSMS"
        Me.picSMS.Size = New System.Drawing.Size(129, 125)
        Me.picSMS.TabIndex = 16
        Me.picSMS.TabStop = False
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.txtCellDomain)
        Me.GroupBox5.Controls.Add(Me.txtCellPhone)
        Me.GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.ForeColor = System.Drawing.Color.RoyalBlue
        Me.GroupBox5.Location = New System.Drawing.Point(12, 75)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(324, 60)
        Me.GroupBox5.TabIndex = 17
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "10 digit Cell Phone# && Domain :"
        '
        'txtCellDomain
        '
        Me.txtCellDomain.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCellDomain.ForeColor = System.Drawing.Color.Navy
        Me.txtCellDomain.Location = New System.Drawing.Point(134, 24)
        Me.txtCellDomain.Name = "txtCellDomain"
        Me.txtCellDomain.Size = New System.Drawing.Size(182, 29)
        Me.txtCellDomain.TabIndex = 2
        Me.txtCellDomain.Text = "@sms.mycricket.com"
        Me.txtCellDomain.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'txtCellPhone
        '
        Me.txtCellPhone.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCellPhone.ForeColor = System.Drawing.Color.Navy
        Me.txtCellPhone.Location = New System.Drawing.Point(6, 25)
        Me.txtCellPhone.Name = "txtCellPhone"
        Me.txtCellPhone.Size = New System.Drawing.Size(122, 29)
        Me.txtCellPhone.TabIndex = 1
        Me.txtCellPhone.Text = "5555550100"
        Me.txtCellPhone.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.Color.Black
        Me.cmdCancel.Location = New System.Drawing.Point(278, 167)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(136, 38)
        Me.cmdCancel.TabIndex = 4
        Me.cmdCancel.Text = "Clear"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdSave
        '
        Me.cmdSave.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSave.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ForeColor = System.Drawing.Color.Black
        Me.cmdSave.Location = New System.Drawing.Point(64, 167)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(136, 38)
        Me.cmdSave.TabIndex = 3
        Me.cmdSave.Text = "Ok"
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        'SMS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(487, 217)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.picSMS)
        Me.Controls.Add(Me.grbCountry)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "SMS"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "SMS"
        Me.grbCountry.ResumeLayout(False)
        CType(Me.picSMS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grbCountry As System.Windows.Forms.GroupBox
    Friend WithEvents cmbCellCarrier As System.Windows.Forms.ComboBox
    Friend WithEvents picSMS As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents txtCellPhone As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtCellDomain As System.Windows.Forms.MaskedTextBox
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdSave As System.Windows.Forms.Button
End Class
