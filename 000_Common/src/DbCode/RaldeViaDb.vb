Imports System.Data.Common
Imports CommonShip

Namespace DbCode

    ''' <summary>
    ''' Reads and writes the CountryLookup and Contacts tables in the database at path2db, which
    ''' must be set before any call. Each call opens its own connection through _SQLite, and every
    ''' failure has already shown an error box by the time False comes back.
    ''' </summary>
    Public Module RaldeViaDb
        Public path2db As String

        ''' <summary>
        ''' The insert's Values list names its parameters in this same order. A column added here
        ''' also needs a parameter there, in ContactValues and in Contacts_Update's Set list.
        ''' </summary>
        Private Const ContactColumns As String = "[Name], [FName], [LName], [Addr1], [Addr2], [City], [State], [Zip], [Phone], [Fax], [Residential], [EMail], [Country], [AR], [Class], [CellPhone], [CellProvider], [CellDomain], [UniqueID], [CreatedOn]"

        ''' <summary>
        ''' The caller owns the reader and must close it, which also closes its connection.
        ''' </summary>
        Public Function CountryLookup_GetCountry(ByRef dreader As DbDataReader) As Boolean
            Return _SQLite.Read(path2db, "Select [Country] From CountryLookup Order by [Country]", dreader)
        End Function

        ''' <summary>
        ''' Fills the contact from its row; False when no row has its ContactID.
        ''' </summary>
        Public Function Contacts_GetAddress(ByVal obj As _baseContact) As Boolean
            Dim dreader As DbDataReader = Nothing
            ' When the query fails, the contact is left untouched and the result is False.
            If _SQLite.Read(path2db, String.Concat("Select ", ContactColumns, " From Contacts Where [ID] = @ID"), dreader, "@ID", obj.ContactID) Then
                ' Without a matching row, nothing is copied and the result stays False.
                If dreader.Read Then
                    With obj
                        .CompanyName = Text(dreader, "Name") : .FName = Text(dreader, "FName") : .LName = Text(dreader, "LName")
                        .Addr1 = Text(dreader, "Addr1") : .Addr2 = Text(dreader, "Addr2")
                        .City = Text(dreader, "City") : .State = Text(dreader, "State") : .Zip = Text(dreader, "Zip")
                        .Tel = Text(dreader, "Phone") : .Fax = Text(dreader, "Fax") : .Email = Text(dreader, "EMail")
                        ' A NULL Residential reads as False.
                        .Residential = CBool(CommonCode._Convert.Null2DefaultValue(dreader.Item("Residential"), False))
                        .Country = Text(dreader, "Country") : .AccountNumber = Text(dreader, "AR")
                        ' Only the text "Shipper" sets TYPE_SHIPPER; anything else, including
                        ' "Consignee", gives TYPE_UNKNOWN.
                        .CLASS_TYPE = If("Shipper" = Text(dreader, "Class"), .TYPE_SHIPPER, .TYPE_UNKNOWN)
                        .CellPhone = Text(dreader, "CellPhone") : .CellCarrier = Text(dreader, "CellProvider") : .CellDomain = Text(dreader, "CellDomain")
                        .UniqueID = Text(dreader, "UniqueID")
                    End With
                    Contacts_GetAddress = True
                End If
                ' Closing the reader also closes the connection that _SQLite.Read opened.
                dreader.Close()
            End If
        End Function

        ''' <summary>
        ''' ContactID is not set by the insert; call Contacts_GetContactID afterwards with the same
        ''' UniqueID.
        ''' </summary>
        Public Function Contacts_AddNew(ByVal obj As _baseContact) As Boolean
            Return _SQLite.Execute(path2db, String.Concat("Insert Into Contacts (", ContactColumns, ") Values (@Name, @FName, @LName, @Addr1, @Addr2, @City, @State, @Zip, @Phone, @Fax, @Residential, @EMail, @Country, @AR, @Class, @CellPhone, @CellProvider, @CellDomain, @UniqueID, @CreatedOn)"), ContactValues(obj))
        End Function

        ''' <summary>
        ''' Rewrites every column of the row with the contact's ID.
        ''' </summary>
        Public Function Contacts_Update(ByVal obj As _baseContact, ByVal isShowMsg As Boolean) As Boolean
            ' The 20 column pairs from ContactValues are copied into a list so the @ID pair can
            ' follow them as the 21st parameter.
            Dim values As New List(Of Object)(ContactValues(obj))
            values.AddRange(New Object() {"@ID", obj.ContactID})
            Contacts_Update = _SQLite.Execute(path2db, "Update Contacts Set [Name] = @Name, [FName] = @FName, [LName] = @LName, [Addr1] = @Addr1, [Addr2] = @Addr2, [City] = @City, [State] = @State, [Zip] = @Zip, [Phone] = @Phone, [Fax] = @Fax, [Residential] = @Residential, [EMail] = @EMail, [Country] = @Country, [AR] = @AR, [Class] = @Class, [CellPhone] = @CellPhone, [CellProvider] = @CellProvider, [CellDomain] = @CellDomain, [UniqueID] = @UniqueID, [CreatedOn] = @CreatedOn Where [ID] = @ID", values.ToArray)
            ' The success box shows only when the update ran. The result is True even when no row
            ' had the ID, since the number of rows changed is not checked.
            If Contacts_Update And isShowMsg Then CommonMsgBox._MyMsgBox.Informational("Contact was updated successfully !", "Success !")
        End Function

        ''' <summary>
        ''' Finds a contact just added by its UniqueID and sets its ContactID.
        ''' </summary>
        Public Function Contacts_GetContactID(ByVal obj As _baseContact) As Boolean
            Dim dreader As DbDataReader = Nothing
            ' Newest first, so the latest row wins when several share the UniqueID.
            If _SQLite.Read(path2db, "Select [ID] From Contacts Where [UniqueID] = @UniqueID Order by [ID] Desc", dreader, "@UniqueID", obj.UniqueID) Then
                If dreader.Read Then
                    obj.ContactID = CLng(dreader.Item(0))
                    Contacts_GetContactID = True
                End If
                dreader.Close()
            End If
        End Function

        ''' <summary>
        ''' A NULL column reads as "".
        ''' </summary>
        Private Function Text(ByVal dreader As DbDataReader, ByVal column As String) As String
            Return CStr(CommonCode._Convert.Null2DefaultValue(dreader.Item(column), ""))
        End Function

        Private Function ContactValues(ByVal obj As _baseContact) As Object()
            Return New Object() {"@Name", obj.CompanyName, "@FName", obj.FName, "@LName", obj.LName, "@Addr1", obj.Addr1, "@Addr2", obj.Addr2,
                "@City", obj.City, "@State", obj.State, "@Zip", obj.Zip, "@Phone", obj.Tel, "@Fax", obj.Fax, "@Residential", obj.Residential,
                "@EMail", obj.Email, "@Country", obj.Country, "@AR", obj.AccountNumber, "@Class", If(obj.TYPE_SHIPPER = obj.CLASS_TYPE, "Shipper", If(2 = obj.CLASS_TYPE, "Consignee", "")),
                "@CellPhone", obj.CellPhone, "@CellProvider", obj.CellCarrier, "@CellDomain", obj.CellDomain, "@UniqueID", obj.UniqueID, "@CreatedOn", obj.CreatedOn}
        End Function
    End Module

End Namespace
