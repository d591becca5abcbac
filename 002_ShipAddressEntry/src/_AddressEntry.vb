''' <summary>
''' Opens a modal address-entry dialog and holds, in public module fields, the contact, form
''' settings and save flag that the dialog works with. AddressEntry_ShowForm stores its arguments
''' and sets the two database paths before showing the form. After the form closes, it reports
''' success only when the contact has a nonzero ContactID, and only then hands the contact back
''' through the ByRef argument. Get_PhoneMask_USA widens a US phone mask as digits are typed.
''' </summary>
Public Module _AddressEntry

#Region "values only accessed using API ***************************************"
  ''' <summary>
  ''' The first overload always clears this flag; the second sets it to the caller's value before
  ''' the form opens.
  ''' </summary>
  Public IsSaveEnabled As Boolean
  Public objContact As CommonShip._baseContact
  Public objFormProperties As _FormProperties

  Private m_ContactID As Int64
  Public Property ContactID() As Int64
    Get
      Return m_ContactID
    End Get
    Set(ByVal value As Int64)
      m_ContactID = value
    End Set
  End Property

  Private m_EnableAutoComplete As Boolean
  Public Property EnableAutoComplete() As Boolean
    Get
      Return m_EnableAutoComplete
    End Get
    Set(ByVal value As Boolean)
      m_EnableAutoComplete = value
    End Set
  End Property

#End Region

#Region "public functions *****************************************************"

  <STAThread()> _
  Public Function AddressEntry_ShowForm(ByVal formProperties As Object, ByVal path2db As String, _
                                        ByVal path2zips As String, ByRef obj As CommonShip._baseContact) As Boolean
    Dim bResults As Boolean = False
    IsSaveEnabled = False
    Try
      objFormProperties = New _FormProperties(formProperties)
      objContact = obj
      DbCode.RaldeViaDb.path2db = path2db
      DbCode.ZipCodesDb.path2db = path2zips

      ' ShowDialog blocks until the form closes, so the ContactID check below runs only after the
      ' form has finished with objContact.
      Call ShipAddressEntry.AddressEntry.ShowDialog()
      Call ShipAddressEntry.AddressEntry.Dispose()

      ' A contact whose ContactID is 0 counts as cancelled: the function returns False and obj is
      ' left unchanged.
      bResults = (objContact.ContactID = 0) = False
      If bResults Then
        obj = objContact
      End If

    Catch ex As Exception
      ' If an error occurs, a message is shown and the function returns False, because bResults is
      ' still at its starting value.
      Call CommonCode._MsgBox.ErrorMessage(ex, "Failed to open the Address Entry form...", "")
    End Try
    Return bResults
  End Function

  Public Function AddressEntry_ShowForm(ByVal formProperties As Object, ByVal path2db As String, _
                                        ByVal path2zips As String, ByRef obj As CommonShip._baseContact, _
                                        ByVal isEnableSaveFunction As Boolean) As Boolean
    Dim bResults As Boolean = False
    IsSaveEnabled = isEnableSaveFunction
    Try
      objFormProperties = New _FormProperties(formProperties)
      objContact = obj
      DbCode.RaldeViaDb.path2db = path2db
      DbCode.ZipCodesDb.path2db = path2zips

      Call ShipAddressEntry.AddressEntry.ShowDialog()
      Call ShipAddressEntry.AddressEntry.Dispose()

      bResults = (objContact.ContactID = 0) = False
      If bResults Then
        obj = objContact
      End If

    Catch ex As Exception
      Call CommonCode._MsgBox.ErrorMessage(ex, "Failed to open the Address Entry form...", "")
    End Try
    Return bResults
  End Function

  Public Function Get_PhoneMask_USA(ByRef phone As MaskedTextBox) As Boolean
    ' Under Mono, setting Mask empties the box and raises TextChanged, which calls this again: the
    ' nested call is skipped and the typed text is put back under the new mask.
    Static isSettingMask As Boolean
    ' Setting Mask below can call this method again; the flag makes that nested call return at
    ' once.
    If isSettingMask Then Return True
    Dim typed As String = phone.Text
    isSettingMask = True
    Try
      ' Dashes are removed so only digits are counted. For example, typing "5551" gives 4 and the
      ' mask "###-##". At ten or more digits no case matches, so the mask stays as it is.
      Select Case phone.Text.Replace("-", "").Length
        Case 0, 1, 2
          phone.Mask = ""
        Case 3
          phone.Mask = "###-#"
          ' Puts the caret in the digit slot just after the newly added dash.
          phone.SelectionStart = 4
        Case 4
          phone.Mask = "###-##"
        Case 5
          phone.Mask = "###-###"
        Case 6
          phone.Mask = "###-###-#"
          phone.SelectionStart = 7
        Case 7
          phone.Mask = "###-###-##"
        Case 8
          phone.Mask = "###-###-###"
        Case 9
          phone.Mask = "###-###-####"
      End Select
      ' Puts back the user's text if changing the mask altered it.
      If phone.Text <> typed Then
        phone.Text = typed
        phone.SelectionStart = phone.Text.Length
      End If
      Return True
    Catch ex As Exception
      Return False
    Finally
      ' Clears the guard even after a failure, so later calls are not skipped for good.
      isSettingMask = False
    End Try
  End Function

#End Region

End Module
