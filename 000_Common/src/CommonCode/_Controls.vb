Namespace CommonCode

    Public Module _Controls

        ''' <summary>
        ''' Nothing never contains anything. isCaseSensitive False matches ", INC" in "Smith, Inc".
        ''' </summary>
        Public Function Contains(ByVal text As String, ByVal value As String, ByVal isCaseSensitive As Boolean) As Boolean
            If text Is Nothing OrElse value Is Nothing Then Return False
            Return 0 <= text.IndexOf(value, If(isCaseSensitive, StringComparison.Ordinal, StringComparison.OrdinalIgnoreCase))
        End Function

        Public Function Replace(ByVal text As String, ByVal oldValue As String, ByVal newValue As String) As String
            If text Is Nothing Then Return String.Empty
            Return text.Replace(oldValue, newValue)
        End Function

        ''' <summary>
        ''' The first length characters, or the whole text when it is shorter.
        ''' </summary>
        Public Function Left(ByVal text As String, ByVal length As Integer) As String
            If text Is Nothing Then Return String.Empty
            Return text.Substring(0, Math.Max(0, Math.Min(length, text.Length)))
        End Function

        ''' <summary>
        ''' The text after the first start characters: Mid("Smith, John", 6) gives " John".
        ''' </summary>
        Public Function Mid(ByVal text As String, ByVal start As Integer) As String
            If text Is Nothing OrElse start >= text.Length Then Return String.Empty
            Return text.Substring(Math.Max(0, start))
        End Function

        ''' <summary>
        ''' Empties every text box on the form, inside group boxes too.
        ''' </summary>
        Public Sub Form_Clear_TextBoxes(ByVal parent As Control)
            For Each ctrl As Control In parent.Controls
                If TypeOf ctrl Is TextBoxBase Then
                    ctrl.Text = String.Empty
                ElseIf ctrl.HasChildren Then
                    Form_Clear_TextBoxes(ctrl)
                End If
            Next
        End Sub

        ''' <summary>
        ''' Capitalises the first letter of each word and keeps the caret where it was.
        ''' </summary>
        Public Sub ToProperCase(ByVal txt As TextBox)
            Dim proper As String = Globalization.CultureInfo.CurrentCulture.TextInfo.ToTitleCase(txt.Text)
            If proper <> txt.Text Then
                Dim caret As Integer = txt.SelectionStart
                txt.Text = proper
                txt.SelectionStart = caret
            End If
        End Sub

        ''' <summary>
        ''' The text typed into the box with the mask's literals but none of its prompts, up to the
        ''' last character typed: "315-555-01" for a phone mask filled that far, "" for an empty box.
        ''' </summary>
        Public Function MaskedTextBox_TextOnly(ByVal mtb As MaskedTextBox) As String
            Dim provider As System.ComponentModel.MaskedTextProvider = mtb.MaskedTextProvider
            If provider Is Nothing Then Return mtb.Text
            Return provider.ToString(True, False, True, 0, provider.LastAssignedPosition + 1)
        End Function

        Public Function MaskedTextBox_IsTheSameWith(ByVal mtb As MaskedTextBox, ByVal value As String, ByVal isCaseSensitive As Boolean) As Boolean
            Return 0 = String.Compare(MaskedTextBox_TextOnly(mtb), If(value, String.Empty), Not isCaseSensitive)
        End Function

        ''' <summary>
        ''' Moves the focus to the text box whose TabIndex follows tabIndex, wherever it sits on the
        ''' form.
        ''' </summary>
        Public Function Form_SetFocus_NextControl(ByVal tabIndex As Integer, ByVal parent As Control) As Boolean
            For Each ctrl As Control In parent.Controls
                If TypeOf ctrl Is TextBoxBase AndAlso ctrl.TabIndex = tabIndex + 1 AndAlso ctrl.Visible Then
                    Return SetFoucus(ctrl)
                ElseIf ctrl.HasChildren AndAlso Form_SetFocus_NextControl(tabIndex, ctrl) Then
                    Return True
                End If
            Next
            Return False
        End Function

        Public Function SetFoucus(ByVal ctrl As Control) As Boolean
            ctrl.Select()
            Return ctrl.Focus()
        End Function

    End Module

End Namespace
