<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AddressEntry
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
        Dim ListViewItem1 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"New York Mills", "NY", "13417"}, -1)
        Dim ListViewItem2 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"Utica", "NY", "13502"}, -1)
        Dim ListViewItem3 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"New Hartford", "NY", "13405"}, -1)
        Dim ListViewItem4 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("7 Example Pl")
        Dim ListViewItem5 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("New York Mills, NY 13417")
        Dim ListViewItem6 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("")
        Dim ListViewItem7 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("345 Sample Sq Apt 56")
        Dim ListViewItem8 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("New Hartford, NY 13051")
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AddressEntry))
        Me.txtAddr1 = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtAddr2 = New System.Windows.Forms.TextBox()
        Me.grbCityStateZip = New System.Windows.Forms.GroupBox()
        Me.txtState = New System.Windows.Forms.TextBox()
        Me.txtZip = New System.Windows.Forms.TextBox()
        Me.txtCity = New System.Windows.Forms.TextBox()
        Me.grbCountry = New System.Windows.Forms.GroupBox()
        Me.cmbCountry = New System.Windows.Forms.ComboBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.txtFax = New System.Windows.Forms.MaskedTextBox()
        Me.txtPhone = New System.Windows.Forms.MaskedTextBox()
        Me.grbBusinessOrFLName = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtLastName = New System.Windows.Forms.TextBox()
        Me.txtFirstName = New System.Windows.Forms.TextBox()
        Me.txtCompanyName = New System.Windows.Forms.TextBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.lvCityZip = New System.Windows.Forms.ListView()
        Me.City = New System.Windows.Forms.ColumnHeader()
        Me.State = New System.Windows.Forms.ColumnHeader()
        Me.Zip = New System.Windows.Forms.ColumnHeader()
        Me.cmdApply = New System.Windows.Forms.Button()
        Me.optCommercial = New System.Windows.Forms.RadioButton()
        Me.optResidential = New System.Windows.Forms.RadioButton()
        Me.grbAddressType = New System.Windows.Forms.GroupBox()
        Me.cmdVerify = New System.Windows.Forms.Button()
        Me.grbAddressMatches = New System.Windows.Forms.GroupBox()
        Me.lvAddrMatches = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.cmdSaveChanges = New System.Windows.Forms.Button()
        Me.cmdSaveAsNew = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.txtAccountNo = New System.Windows.Forms.TextBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdGoogleMaps = New System.Windows.Forms.Button()
        Me.picSearchAccountNo = New System.Windows.Forms.PictureBox()
        Me.picSMS = New System.Windows.Forms.PictureBox()
        Me.picSearchLName = New System.Windows.Forms.PictureBox()
        Me.picSearchCompany = New System.Windows.Forms.PictureBox()
        Me.picSearchPhone = New System.Windows.Forms.PictureBox()
        Me.picSearchCityState = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.GroupBox1.SuspendLayout()
        Me.grbCityStateZip.SuspendLayout()
        Me.grbCountry.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.grbBusinessOrFLName.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.grbAddressType.SuspendLayout()
        Me.grbAddressMatches.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.picSearchAccountNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSMS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSearchLName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSearchCompany, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSearchPhone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSearchCityState, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtAddr1
        '
        Me.txtAddr1.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddr1.ForeColor = System.Drawing.Color.Navy
        Me.txtAddr1.Location = New System.Drawing.Point(6, 25)
        Me.txtAddr1.Name = "txtAddr1"
        Me.txtAddr1.Size = New System.Drawing.Size(311, 29)
        Me.txtAddr1.TabIndex = 4
        Me.txtAddr1.Text = "245 Main St Apt C10"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtAddr2)
        Me.GroupBox1.Controls.Add(Me.txtAddr1)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.RoyalBlue
        Me.GroupBox1.Location = New System.Drawing.Point(12, 180)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(324, 94)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Address:"
        '
        'txtAddr2
        '
        Me.txtAddr2.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddr2.ForeColor = System.Drawing.Color.Navy
        Me.txtAddr2.Location = New System.Drawing.Point(6, 60)
        Me.txtAddr2.Name = "txtAddr2"
        Me.txtAddr2.Size = New System.Drawing.Size(311, 29)
        Me.txtAddr2.TabIndex = 5
        Me.txtAddr2.Text = "245 Main St Apt C10"
        '
        'grbCityStateZip
        '
        Me.grbCityStateZip.Controls.Add(Me.txtState)
        Me.grbCityStateZip.Controls.Add(Me.txtZip)
        Me.grbCityStateZip.Controls.Add(Me.txtCity)
        Me.grbCityStateZip.Controls.Add(Me.picSearchCityState)
        Me.grbCityStateZip.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbCityStateZip.ForeColor = System.Drawing.Color.RoyalBlue
        Me.grbCityStateZip.Location = New System.Drawing.Point(12, 280)
        Me.grbCityStateZip.Name = "grbCityStateZip"
        Me.grbCityStateZip.Size = New System.Drawing.Size(324, 60)
        Me.grbCityStateZip.TabIndex = 2
        Me.grbCityStateZip.TabStop = False
        Me.grbCityStateZip.Text = "City, State, Postal Code:"
        '
        'txtState
        '
        Me.txtState.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtState.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtState.ForeColor = System.Drawing.Color.Navy
        Me.txtState.Location = New System.Drawing.Point(186, 25)
        Me.txtState.Name = "txtState"
        Me.txtState.Size = New System.Drawing.Size(39, 29)
        Me.txtState.TabIndex = 7
        Me.txtState.Text = "NYC"
        '
        'txtZip
        '
        Me.txtZip.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtZip.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtZip.ForeColor = System.Drawing.Color.Navy
        Me.txtZip.Location = New System.Drawing.Point(231, 25)
        Me.txtZip.Name = "txtZip"
        Me.txtZip.Size = New System.Drawing.Size(86, 29)
        Me.txtZip.TabIndex = 6
        Me.txtZip.Text = "13417"
        '
        'txtCity
        '
        Me.txtCity.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtCity.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtCity.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCity.ForeColor = System.Drawing.Color.Navy
        Me.txtCity.Location = New System.Drawing.Point(6, 25)
        Me.txtCity.Name = "txtCity"
        Me.txtCity.Size = New System.Drawing.Size(174, 29)
        Me.txtCity.TabIndex = 8
        Me.txtCity.Text = "New York Mills"
        '
        'grbCountry
        '
        Me.grbCountry.Controls.Add(Me.cmbCountry)
        Me.grbCountry.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbCountry.ForeColor = System.Drawing.Color.RoyalBlue
        Me.grbCountry.Location = New System.Drawing.Point(12, 3)
        Me.grbCountry.Name = "grbCountry"
        Me.grbCountry.Size = New System.Drawing.Size(324, 57)
        Me.grbCountry.TabIndex = 9
        Me.grbCountry.TabStop = False
        Me.grbCountry.Text = "Country:"
        '
        'cmbCountry
        '
        Me.cmbCountry.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cmbCountry.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbCountry.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCountry.ForeColor = System.Drawing.Color.Navy
        Me.cmbCountry.FormattingEnabled = True
        Me.cmbCountry.Location = New System.Drawing.Point(6, 23)
        Me.cmbCountry.Name = "cmbCountry"
        Me.cmbCountry.Size = New System.Drawing.Size(310, 31)
        Me.cmbCountry.TabIndex = 0
        Me.cmbCountry.Text = "United States"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.picSearchPhone)
        Me.GroupBox5.Controls.Add(Me.txtFax)
        Me.GroupBox5.Controls.Add(Me.txtPhone)
        Me.GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.ForeColor = System.Drawing.Color.RoyalBlue
        Me.GroupBox5.Location = New System.Drawing.Point(12, 346)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(324, 60)
        Me.GroupBox5.TabIndex = 3
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Phone && Fax:"
        '
        'txtFax
        '
        Me.txtFax.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFax.ForeColor = System.Drawing.Color.Navy
        Me.txtFax.Location = New System.Drawing.Point(186, 25)
        Me.txtFax.Name = "txtFax"
        Me.txtFax.Size = New System.Drawing.Size(130, 29)
        Me.txtFax.TabIndex = 10
        Me.txtFax.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txtFax.ValidatingType = GetType(Date)
        '
        'txtPhone
        '
        Me.txtPhone.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPhone.ForeColor = System.Drawing.Color.Navy
        Me.txtPhone.Location = New System.Drawing.Point(6, 25)
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.Size = New System.Drawing.Size(174, 29)
        Me.txtPhone.TabIndex = 9
        Me.txtPhone.Text = "5555550100"
        Me.txtPhone.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'grbBusinessOrFLName
        '
        Me.grbBusinessOrFLName.Controls.Add(Me.Label2)
        Me.grbBusinessOrFLName.Controls.Add(Me.Label1)
        Me.grbBusinessOrFLName.Controls.Add(Me.picSearchLName)
        Me.grbBusinessOrFLName.Controls.Add(Me.picSearchCompany)
        Me.grbBusinessOrFLName.Controls.Add(Me.txtLastName)
        Me.grbBusinessOrFLName.Controls.Add(Me.txtFirstName)
        Me.grbBusinessOrFLName.Controls.Add(Me.txtCompanyName)
        Me.grbBusinessOrFLName.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbBusinessOrFLName.ForeColor = System.Drawing.Color.RoyalBlue
        Me.grbBusinessOrFLName.Location = New System.Drawing.Point(12, 63)
        Me.grbBusinessOrFLName.Name = "grbBusinessOrFLName"
        Me.grbBusinessOrFLName.Size = New System.Drawing.Size(324, 111)
        Me.grbBusinessOrFLName.TabIndex = 0
        Me.grbBusinessOrFLName.TabStop = False
        Me.grbBusinessOrFLName.Text = "Business or  Last , First name:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label2.Location = New System.Drawing.Point(144, 55)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(81, 18)
        Me.Label2.TabIndex = 16
        Me.Label2.Text = "Last name:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label1.Location = New System.Drawing.Point(6, 55)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(82, 18)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "First name:"
        '
        'txtLastName
        '
        Me.txtLastName.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtLastName.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtLastName.BackColor = System.Drawing.Color.White
        Me.txtLastName.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLastName.ForeColor = System.Drawing.Color.Navy
        Me.txtLastName.Location = New System.Drawing.Point(142, 78)
        Me.txtLastName.Name = "txtLastName"
        Me.txtLastName.Size = New System.Drawing.Size(174, 29)
        Me.txtLastName.TabIndex = 3
        Me.txtLastName.Text = "Smith"
        '
        'txtFirstName
        '
        Me.txtFirstName.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFirstName.ForeColor = System.Drawing.Color.Navy
        Me.txtFirstName.Location = New System.Drawing.Point(6, 78)
        Me.txtFirstName.Name = "txtFirstName"
        Me.txtFirstName.Size = New System.Drawing.Size(130, 29)
        Me.txtFirstName.TabIndex = 2
        Me.txtFirstName.Text = "John"
        '
        'txtCompanyName
        '
        Me.txtCompanyName.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtCompanyName.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtCompanyName.BackColor = System.Drawing.Color.White
        Me.txtCompanyName.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCompanyName.ForeColor = System.Drawing.Color.Navy
        Me.txtCompanyName.Location = New System.Drawing.Point(6, 23)
        Me.txtCompanyName.Name = "txtCompanyName"
        Me.txtCompanyName.Size = New System.Drawing.Size(311, 29)
        Me.txtCompanyName.TabIndex = 1
        Me.txtCompanyName.Text = "Sample Company Inc"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.picSMS)
        Me.GroupBox7.Controls.Add(Me.txtEmail)
        Me.GroupBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox7.ForeColor = System.Drawing.Color.RoyalBlue
        Me.GroupBox7.Location = New System.Drawing.Point(12, 412)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(324, 60)
        Me.GroupBox7.TabIndex = 4
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "E-mail:"
        '
        'txtEmail
        '
        Me.txtEmail.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmail.ForeColor = System.Drawing.Color.Navy
        Me.txtEmail.Location = New System.Drawing.Point(6, 25)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(310, 29)
        Me.txtEmail.TabIndex = 11
        Me.txtEmail.Text = "john@mail.example"
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.Color.Black
        Me.cmdCancel.Location = New System.Drawing.Point(344, 500)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(136, 38)
        Me.cmdCancel.TabIndex = 8
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'lvCityZip
        '
        Me.lvCityZip.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.City, Me.State, Me.Zip})
        Me.lvCityZip.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvCityZip.ForeColor = System.Drawing.Color.Purple
        Me.lvCityZip.FullRowSelect = True
        Me.lvCityZip.GridLines = True
        Me.lvCityZip.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lvCityZip.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem1, ListViewItem2, ListViewItem3})
        Me.lvCityZip.Location = New System.Drawing.Point(12, 340)
        Me.lvCityZip.MultiSelect = False
        Me.lvCityZip.Name = "lvCityZip"
        Me.lvCityZip.Size = New System.Drawing.Size(343, 135)
        Me.lvCityZip.TabIndex = 11
        Me.lvCityZip.UseCompatibleStateImageBehavior = False
        Me.lvCityZip.View = System.Windows.Forms.View.Details
        '
        'City
        '
        Me.City.Text = "City"
        Me.City.Width = 180
        '
        'State
        '
        Me.State.Text = "State"
        Me.State.Width = 55
        '
        'Zip
        '
        Me.Zip.Text = "Zip"
        Me.Zip.Width = 80
        '
        'cmdApply
        '
        Me.cmdApply.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdApply.ForeColor = System.Drawing.Color.Black
        Me.cmdApply.Location = New System.Drawing.Point(344, 451)
        Me.cmdApply.Name = "cmdApply"
        Me.cmdApply.Size = New System.Drawing.Size(136, 38)
        Me.cmdApply.TabIndex = 12
        Me.cmdApply.Text = "Select"
        Me.cmdApply.UseVisualStyleBackColor = True
        '
        'optCommercial
        '
        Me.optCommercial.AutoSize = True
        Me.optCommercial.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optCommercial.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.optCommercial.Location = New System.Drawing.Point(12, 56)
        Me.optCommercial.Name = "optCommercial"
        Me.optCommercial.Size = New System.Drawing.Size(118, 27)
        Me.optCommercial.TabIndex = 13
        Me.optCommercial.Text = "Commercial"
        Me.optCommercial.UseVisualStyleBackColor = True
        '
        'optResidential
        '
        Me.optResidential.AutoSize = True
        Me.optResidential.Checked = True
        Me.optResidential.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optResidential.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.optResidential.Location = New System.Drawing.Point(12, 25)
        Me.optResidential.Name = "optResidential"
        Me.optResidential.Size = New System.Drawing.Size(112, 27)
        Me.optResidential.TabIndex = 12
        Me.optResidential.TabStop = True
        Me.optResidential.Text = "Residential"
        Me.optResidential.UseVisualStyleBackColor = True
        '
        'grbAddressType
        '
        Me.grbAddressType.Controls.Add(Me.optResidential)
        Me.grbAddressType.Controls.Add(Me.optCommercial)
        Me.grbAddressType.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbAddressType.ForeColor = System.Drawing.Color.RoyalBlue
        Me.grbAddressType.Location = New System.Drawing.Point(344, 238)
        Me.grbAddressType.Name = "grbAddressType"
        Me.grbAddressType.Size = New System.Drawing.Size(136, 94)
        Me.grbAddressType.TabIndex = 5
        Me.grbAddressType.TabStop = False
        Me.grbAddressType.Text = "Address Type:"
        '
        'cmdVerify
        '
        Me.cmdVerify.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdVerify.ForeColor = System.Drawing.Color.Black
        Me.cmdVerify.Location = New System.Drawing.Point(344, 192)
        Me.cmdVerify.Name = "cmdVerify"
        Me.cmdVerify.Size = New System.Drawing.Size(134, 38)
        Me.cmdVerify.TabIndex = 14
        Me.cmdVerify.Text = "Verify Address"
        Me.cmdVerify.UseVisualStyleBackColor = True
        '
        'grbAddressMatches
        '
        Me.grbAddressMatches.Controls.Add(Me.lvAddrMatches)
        Me.grbAddressMatches.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbAddressMatches.ForeColor = System.Drawing.Color.RoyalBlue
        Me.grbAddressMatches.Location = New System.Drawing.Point(486, 3)
        Me.grbAddressMatches.Name = "grbAddressMatches"
        Me.grbAddressMatches.Size = New System.Drawing.Size(282, 538)
        Me.grbAddressMatches.TabIndex = 15
        Me.grbAddressMatches.TabStop = False
        Me.grbAddressMatches.Text = "Address Matches:"
        '
        'lvAddrMatches
        '
        Me.lvAddrMatches.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        Me.lvAddrMatches.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvAddrMatches.ForeColor = System.Drawing.Color.Purple
        Me.lvAddrMatches.FullRowSelect = True
        Me.lvAddrMatches.GridLines = True
        Me.lvAddrMatches.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lvAddrMatches.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem4, ListViewItem5, ListViewItem6, ListViewItem7, ListViewItem8})
        Me.lvAddrMatches.Location = New System.Drawing.Point(6, 27)
        Me.lvAddrMatches.MultiSelect = False
        Me.lvAddrMatches.Name = "lvAddrMatches"
        Me.lvAddrMatches.Size = New System.Drawing.Size(270, 505)
        Me.lvAddrMatches.TabIndex = 12
        Me.lvAddrMatches.UseCompatibleStateImageBehavior = False
        Me.lvAddrMatches.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Address"
        Me.ColumnHeader1.Width = 248
        '
        'cmdSaveChanges
        '
        Me.cmdSaveChanges.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSaveChanges.ForeColor = System.Drawing.Color.Black
        Me.cmdSaveChanges.Location = New System.Drawing.Point(344, 392)
        Me.cmdSaveChanges.Name = "cmdSaveChanges"
        Me.cmdSaveChanges.Size = New System.Drawing.Size(136, 38)
        Me.cmdSaveChanges.TabIndex = 16
        Me.cmdSaveChanges.Text = "Save Changes"
        Me.cmdSaveChanges.UseVisualStyleBackColor = True
        '
        'cmdSaveAsNew
        '
        Me.cmdSaveAsNew.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSaveAsNew.ForeColor = System.Drawing.Color.Black
        Me.cmdSaveAsNew.Location = New System.Drawing.Point(344, 343)
        Me.cmdSaveAsNew.Name = "cmdSaveAsNew"
        Me.cmdSaveAsNew.Size = New System.Drawing.Size(136, 38)
        Me.cmdSaveAsNew.TabIndex = 17
        Me.cmdSaveAsNew.Text = "Save As New"
        Me.cmdSaveAsNew.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.picSearchAccountNo)
        Me.GroupBox4.Controls.Add(Me.txtAccountNo)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.Color.RoyalBlue
        Me.GroupBox4.Location = New System.Drawing.Point(12, 481)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(324, 60)
        Me.GroupBox4.TabIndex = 18
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Account Number:"
        '
        'txtAccountNo
        '
        Me.txtAccountNo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAccountNo.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAccountNo.ForeColor = System.Drawing.Color.Navy
        Me.txtAccountNo.Location = New System.Drawing.Point(6, 25)
        Me.txtAccountNo.Name = "txtAccountNo"
        Me.txtAccountNo.Size = New System.Drawing.Size(310, 29)
        Me.txtAccountNo.TabIndex = 11
        Me.txtAccountNo.Text = "11786473BM2278272"
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        '
        'cmdGoogleMaps
        '
        Me.cmdGoogleMaps.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGoogleMaps.ForeColor = System.Drawing.Color.Black
        Me.cmdGoogleMaps.Location = New System.Drawing.Point(344, 12)
        Me.cmdGoogleMaps.Name = "cmdGoogleMaps"
        Me.cmdGoogleMaps.Size = New System.Drawing.Size(134, 38)
        Me.cmdGoogleMaps.TabIndex = 36
        Me.cmdGoogleMaps.Text = "Google Maps"
        Me.cmdGoogleMaps.UseVisualStyleBackColor = True
        '
        'picSearchAccountNo
        '
        Me.picSearchAccountNo.Image = My.Resources.Resources.folder_explorer_icon
        Me.picSearchAccountNo.Location = New System.Drawing.Point(288, 26)
        Me.picSearchAccountNo.Name = "picSearchAccountNo"
        Me.picSearchAccountNo.Size = New System.Drawing.Size(28, 29)
        Me.picSearchAccountNo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSearchAccountNo.TabIndex = 15
        Me.picSearchAccountNo.TabStop = False
        '
        'picSMS
        '
        Me.picSMS.Image = My.Resources.Resources.SMS_icon1
        Me.picSMS.Location = New System.Drawing.Point(274, 11)
        Me.picSMS.Name = "picSMS"
        Me.picSMS.Size = New System.Drawing.Size(48, 46)
        Me.picSMS.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSMS.TabIndex = 15
        Me.picSMS.TabStop = False
        '
        'picSearchLName
        '
        Me.picSearchLName.Enabled = False
        Me.picSearchLName.Image = My.Resources.Resources.folder_explorer_icon
        Me.picSearchLName.Location = New System.Drawing.Point(288, 78)
        Me.picSearchLName.Name = "picSearchLName"
        Me.picSearchLName.Size = New System.Drawing.Size(28, 29)
        Me.picSearchLName.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSearchLName.TabIndex = 14
        Me.picSearchLName.TabStop = False
        '
        'picSearchCompany
        '
        Me.picSearchCompany.Enabled = False
        Me.picSearchCompany.Image = My.Resources.Resources.folder_explorer_icon
        Me.picSearchCompany.Location = New System.Drawing.Point(288, 23)
        Me.picSearchCompany.Name = "picSearchCompany"
        Me.picSearchCompany.Size = New System.Drawing.Size(28, 29)
        Me.picSearchCompany.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSearchCompany.TabIndex = 13
        Me.picSearchCompany.TabStop = False
        '
        'picSearchPhone
        '
        Me.picSearchPhone.Image = My.Resources.Resources.folder_explorer_icon
        Me.picSearchPhone.Location = New System.Drawing.Point(151, 25)
        Me.picSearchPhone.Name = "picSearchPhone"
        Me.picSearchPhone.Size = New System.Drawing.Size(28, 29)
        Me.picSearchPhone.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSearchPhone.TabIndex = 14
        Me.picSearchPhone.TabStop = False
        '
        'picSearchCityState
        '
        Me.picSearchCityState.Image = My.Resources.Resources.folder_explorer_icon
        Me.picSearchCityState.Location = New System.Drawing.Point(215, 0)
        Me.picSearchCityState.Name = "picSearchCityState"
        Me.picSearchCityState.Size = New System.Drawing.Size(28, 29)
        Me.picSearchCityState.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSearchCityState.TabIndex = 16
        Me.picSearchCityState.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.Apps_office_address_book_icon
        Me.PictureBox1.Location = New System.Drawing.Point(344, 57)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(136, 127)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'AddressEntry
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(780, 548)
        Me.Controls.Add(Me.cmdGoogleMaps)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.cmdSaveAsNew)
        Me.Controls.Add(Me.cmdSaveChanges)
        Me.Controls.Add(Me.grbAddressMatches)
        Me.Controls.Add(Me.cmdVerify)
        Me.Controls.Add(Me.cmdApply)
        Me.Controls.Add(Me.grbAddressType)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.grbBusinessOrFLName)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.grbCountry)
        Me.Controls.Add(Me.grbCityStateZip)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.lvCityZip)
        Me.ForeColor = System.Drawing.Color.Navy
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AddressEntry"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Address Entry"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.grbCityStateZip.ResumeLayout(False)
        Me.grbCityStateZip.PerformLayout()
        Me.grbCountry.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.grbBusinessOrFLName.ResumeLayout(False)
        Me.grbBusinessOrFLName.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.grbAddressType.ResumeLayout(False)
        Me.grbAddressType.PerformLayout()
        Me.grbAddressMatches.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.picSearchAccountNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSMS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSearchLName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSearchCompany, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSearchPhone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSearchCityState, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents txtAddr1 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtAddr2 As System.Windows.Forms.TextBox
    Friend WithEvents grbCityStateZip As System.Windows.Forms.GroupBox
    Friend WithEvents txtState As System.Windows.Forms.TextBox
    Friend WithEvents txtCity As System.Windows.Forms.TextBox
    Friend WithEvents txtZip As System.Windows.Forms.TextBox
    Friend WithEvents grbCountry As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents grbBusinessOrFLName As System.Windows.Forms.GroupBox
    Friend WithEvents txtLastName As System.Windows.Forms.TextBox
    Friend WithEvents txtFirstName As System.Windows.Forms.TextBox
    Friend WithEvents txtCompanyName As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents txtFax As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtPhone As System.Windows.Forms.MaskedTextBox
    Friend WithEvents cmbCountry As System.Windows.Forms.ComboBox
    Friend WithEvents lvCityZip As System.Windows.Forms.ListView
    Friend WithEvents City As System.Windows.Forms.ColumnHeader
    Friend WithEvents State As System.Windows.Forms.ColumnHeader
    Friend WithEvents Zip As System.Windows.Forms.ColumnHeader
    Friend WithEvents picSearchCompany As System.Windows.Forms.PictureBox
    Friend WithEvents picSearchLName As System.Windows.Forms.PictureBox
    Friend WithEvents cmdApply As System.Windows.Forms.Button
    Friend WithEvents picSearchPhone As System.Windows.Forms.PictureBox
    Friend WithEvents optCommercial As System.Windows.Forms.RadioButton
    Friend WithEvents optResidential As System.Windows.Forms.RadioButton
    Friend WithEvents grbAddressType As System.Windows.Forms.GroupBox
    Friend WithEvents cmdVerify As System.Windows.Forms.Button
    Friend WithEvents grbAddressMatches As System.Windows.Forms.GroupBox
    Friend WithEvents lvAddrMatches As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents cmdSaveChanges As System.Windows.Forms.Button
    Friend WithEvents cmdSaveAsNew As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents txtAccountNo As System.Windows.Forms.TextBox
    Friend WithEvents picSearchAccountNo As System.Windows.Forms.PictureBox
    Friend WithEvents picSearchCityState As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents picSMS As System.Windows.Forms.PictureBox
    Friend WithEvents cmdGoogleMaps As Button
End Class
