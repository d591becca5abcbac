<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TestForm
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
        Me.cmdTinT = New System.Windows.Forms.Button
        Me.cmdShip = New System.Windows.Forms.Button
        Me.cmdVoid = New System.Windows.Forms.Button
        Me.cmdShipIntl = New System.Windows.Forms.Button
        Me.cmdRegister = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'cmdTinT
        '
        Me.cmdTinT.Location = New System.Drawing.Point(12, 86)
        Me.cmdTinT.Name = "cmdTinT"
        Me.cmdTinT.Size = New System.Drawing.Size(103, 26)
        Me.cmdTinT.TabIndex = 0
        Me.cmdTinT.Text = "Time In Transit"
        Me.cmdTinT.UseVisualStyleBackColor = True
        '
        'cmdShip
        '
        Me.cmdShip.Location = New System.Drawing.Point(12, 136)
        Me.cmdShip.Name = "cmdShip"
        Me.cmdShip.Size = New System.Drawing.Size(103, 26)
        Me.cmdShip.TabIndex = 1
        Me.cmdShip.Text = "Ship A Package"
        Me.cmdShip.UseVisualStyleBackColor = True
        '
        'cmdVoid
        '
        Me.cmdVoid.Location = New System.Drawing.Point(12, 181)
        Me.cmdVoid.Name = "cmdVoid"
        Me.cmdVoid.Size = New System.Drawing.Size(103, 26)
        Me.cmdVoid.TabIndex = 2
        Me.cmdVoid.Text = "Void A Package"
        Me.cmdVoid.UseVisualStyleBackColor = True
        '
        'cmdShipIntl
        '
        Me.cmdShipIntl.Location = New System.Drawing.Point(121, 136)
        Me.cmdShipIntl.Name = "cmdShipIntl"
        Me.cmdShipIntl.Size = New System.Drawing.Size(141, 26)
        Me.cmdShipIntl.TabIndex = 3
        Me.cmdShipIntl.Text = "Ship A Package Intl"
        Me.cmdShipIntl.UseVisualStyleBackColor = True
        '
        'cmdRegister
        '
        Me.cmdRegister.Location = New System.Drawing.Point(65, 22)
        Me.cmdRegister.Name = "cmdRegister"
        Me.cmdRegister.Size = New System.Drawing.Size(141, 26)
        Me.cmdRegister.TabIndex = 4
        Me.cmdRegister.Text = "Register Account"
        Me.cmdRegister.UseVisualStyleBackColor = True
        '
        'TestForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(292, 266)
        Me.Controls.Add(Me.cmdRegister)
        Me.Controls.Add(Me.cmdShipIntl)
        Me.Controls.Add(Me.cmdVoid)
        Me.Controls.Add(Me.cmdShip)
        Me.Controls.Add(Me.cmdTinT)
        Me.Name = "TestForm"
        Me.Text = "Test"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdTinT As System.Windows.Forms.Button
    Friend WithEvents cmdShip As System.Windows.Forms.Button
    Friend WithEvents cmdVoid As System.Windows.Forms.Button
    Friend WithEvents cmdShipIntl As System.Windows.Forms.Button
    Friend WithEvents cmdRegister As System.Windows.Forms.Button
End Class
