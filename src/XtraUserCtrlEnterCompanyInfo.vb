''' <summary>
''' Moves keyboard focus through the company-information entry fields in a fixed order: company
''' name, four address lines, city, post code, state, country, contact person, position, email,
''' country code, phone, fax country code, fax number and company URL. Pressing Enter (seen in
''' KeyPress) or the Down arrow (seen in KeyDown) sends focus to the next field, and Up sends it to
''' the previous one. Each step highlights the target's text before focusing it. Leaving the country
''' code forward also copies its trimmed text into the fax country code. The chain has no Up step on
''' the first field, and no forward step from the URL field.
''' </summary>
Public Class XtraUserCtrlEnterCompanyInfo

    ''' <summary>
    ''' Only Down is acted on here. Up on the first field in the chain does nothing, because no
    ''' field comes before it.
    ''' </summary>
    Private Sub txtcompanyName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtcompanyName.KeyDown
        If e.KeyCode = Keys.Down Then
            ' SelectAll runs before Focus so the target's existing text is already highlighted
            ' when it receives focus, and anything typed next replaces it.
            Me.txtAddress1.SelectAll()
            Me.txtAddress1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter and Down lead to the same target through two different events: KeyPress sees the Enter
    ''' character and KeyDown sees the arrow key code. When the field order changes, both handlers
    ''' of a field must be updated together.
    ''' </summary>
    Private Sub txtcompanyName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtcompanyName.KeyPress
        ' Chr(Keys.Enter) is the carriage return character (code 13), which KeyPress delivers for
        ' Enter. The key is not marked handled.
        If e.KeyChar = Chr(Keys.Enter) Then
            Me.txtAddress1.SelectAll()
            Me.txtAddress1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter in the first address line moves on to the second, the same target as the Down branch
    ''' of the KeyDown handler below.
    ''' </summary>
    Private Sub txtAddress1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAddress1.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            Me.txtAddress2.SelectAll()
            Me.txtAddress2.Focus()
        End If
    End Sub
    ''' <summary>
    ''' From here on, each middle field's KeyDown links back to its predecessor and forward to its
    ''' successor, mirroring the neighbours' handlers. Inserting a field therefore means editing
    ''' this field's two handlers and the forward or back targets of the fields on either side.
    ''' </summary>
    Private Sub txtAddress1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtAddress1.KeyDown
        If e.KeyCode = Keys.Down Then
            Me.txtAddress2.SelectAll()
            Me.txtAddress2.Focus()
        ElseIf e.KeyCode = Keys.Up Then
            Me.txtcompanyName.SelectAll()
            Me.txtcompanyName.Focus()
        End If
    End Sub

    Private Sub txtAddress2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAddress2.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            Me.txtAddress3.SelectAll()
            Me.txtAddress3.Focus()
        End If
    End Sub

    Private Sub txtAddress2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtAddress2.KeyDown
        If e.KeyCode = Keys.Down Then
            Me.txtAddress3.SelectAll()
            Me.txtAddress3.Focus()
        ElseIf e.KeyCode = Keys.Up Then
            Me.txtAddress1.SelectAll()
            Me.txtAddress1.Focus()
        End If
    End Sub

    Private Sub txtAddress3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAddress3.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            Me.txtAddress4.SelectAll()
            Me.txtAddress4.Focus()
        End If
    End Sub

    Private Sub txtAddress3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtAddress3.KeyDown
        If e.KeyCode = Keys.Down Then
            Me.txtAddress4.SelectAll()
            Me.txtAddress4.Focus()
        ElseIf e.KeyCode = Keys.Up Then
            Me.txtAddress2.SelectAll()
            Me.txtAddress2.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The last address line hands over to the city field rather than to another address line.
    ''' </summary>
    Private Sub txtAddress4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAddress4.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            Me.txtCity.SelectAll()
            Me.txtCity.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Up returns to the third address line, keeping this link consistent with the Down branch of
    ''' the third line's handler.
    ''' </summary>
    Private Sub txtAddress4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtAddress4.KeyDown
        If e.KeyCode = Keys.Down Then
            Me.txtCity.SelectAll()
            Me.txtCity.Focus()
        ElseIf e.KeyCode = Keys.Up Then
            Me.txtAddress3.SelectAll()
            Me.txtAddress3.Focus()
        End If
    End Sub
    Private Sub txtCity_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCity.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            Me.txtPostCode.SelectAll()
            Me.txtPostCode.Focus()
        End If
    End Sub

    Private Sub txtCity_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCity.KeyDown
        If e.KeyCode = Keys.Down Then
            Me.txtPostCode.SelectAll()
            Me.txtPostCode.Focus()
        ElseIf e.KeyCode = Keys.Up Then
            Me.txtAddress4.SelectAll()
            Me.txtAddress4.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter in the post code moves into the state control. The same SelectAll and Focus pair is
    ''' used for the state and country controls as for the text boxes.
    ''' </summary>
    Private Sub txtPostCode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPostCode.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            Me.cboState.SelectAll()
            Me.cboState.Focus()
        End If
    End Sub

    Private Sub txtPostCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPostCode.KeyDown
        If e.KeyCode = Keys.Down Then
            Me.cboState.SelectAll()
            Me.cboState.Focus()
        ElseIf e.KeyCode = Keys.Up Then
            Me.txtCity.SelectAll()
            Me.txtCity.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter in the state control moves to the country control. Because the key is not marked
    ''' handled, the control still receives the character after focus moves.
    ''' </summary>
    Private Sub cboState_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboState.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            Me.cboCountry.SelectAll()
            Me.cboCountry.Focus()
        End If
    End Sub

    Private Sub cboState_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboState.KeyDown
        If e.KeyCode = Keys.Down Then
            Me.cboCountry.SelectAll()
            Me.cboCountry.Focus()
        ElseIf e.KeyCode = Keys.Up Then
            Me.txtPostCode.SelectAll()
            Me.txtPostCode.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter in the country control moves on to the contact person field, leaving the address part
    ''' of the chain.
    ''' </summary>
    Private Sub cboCountry_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboCountry.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            Me.txtContactPerson.SelectAll()
            Me.txtContactPerson.Focus()
        End If
    End Sub

    Private Sub cboCountry_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboCountry.KeyDown
        If e.KeyCode = Keys.Down Then
            Me.txtContactPerson.SelectAll()
            Me.txtContactPerson.Focus()
        ElseIf e.KeyCode = Keys.Up Then
            Me.cboState.SelectAll()
            Me.cboState.Focus()
        End If
    End Sub
    Private Sub txtContactPerson_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtContactPerson.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            Me.txtPosition.SelectAll()
            Me.txtPosition.Focus()
        End If
    End Sub

    Private Sub txtContactPerson_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtContactPerson.KeyDown
        If e.KeyCode = Keys.Down Then
            Me.txtPosition.SelectAll()
            Me.txtPosition.Focus()
        ElseIf e.KeyCode = Keys.Up Then
            Me.cboCountry.SelectAll()
            Me.cboCountry.Focus()
        End If
    End Sub
    Private Sub txtPosition_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPosition.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            Me.txtEmail.SelectAll()
            Me.txtEmail.Focus()
        End If
    End Sub

    Private Sub txtPosition_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPosition.KeyDown
        If e.KeyCode = Keys.Down Then
            Me.txtEmail.SelectAll()
            Me.txtEmail.Focus()
        ElseIf e.KeyCode = Keys.Up Then
            Me.txtContactPerson.SelectAll()
            Me.txtContactPerson.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Enter in the email field moves to the country code, whose own handlers feed the fax country
    ''' code.
    ''' </summary>
    Private Sub txtEmail_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtEmail.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            Me.txtCountryCode.SelectAll()
            Me.txtCountryCode.Focus()
        End If
    End Sub

    Private Sub txtEmail_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtEmail.KeyDown
        If e.KeyCode = Keys.Down Then
            Me.txtCountryCode.SelectAll()
            Me.txtCountryCode.Focus()
        ElseIf e.KeyCode = Keys.Up Then
            Me.txtPosition.SelectAll()
            Me.txtPosition.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Enter here both moves focus to the phone field and fills in the fax country code.
    ''' </summary>
    Private Sub txtCountryCode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCountryCode.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            ' The fax country code is overwritten with the trimmed country code each time the user
            ' leaves this field forward with Enter or Down. For example, "  44 " becomes "44".
            ' Leaving with Tab, a mouse click or Up does not copy anything.
            Me.txtFCountryCode.Text = Me.txtCountryCode.Text.Trim
            Me.txtPhone.SelectAll()
            Me.txtPhone.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Down repeats the copy done by the Enter handler, so both forward routes leave the fax
    ''' country code matching the country code.
    ''' </summary>
    Private Sub txtCountryCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCountryCode.KeyDown
        If e.KeyCode = Keys.Down Then
            Me.txtFCountryCode.Text = Me.txtCountryCode.Text.Trim
            Me.txtPhone.SelectAll()
            Me.txtPhone.Focus()
        ElseIf e.KeyCode = Keys.Up Then
            Me.txtEmail.SelectAll()
            Me.txtEmail.Focus()
        End If
    End Sub
    ''' <summary>
    ''' From the phone field, the next stop is the fax country code, not the fax number. Because its
    ''' text is selected on arrival, the copied value can be kept or typed over.
    ''' </summary>
    Private Sub txtPhone_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPhone.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            Me.txtFCountryCode.SelectAll()
            Me.txtFCountryCode.Focus()
        End If
    End Sub

    Private Sub txtPhone_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPhone.KeyDown
        If e.KeyCode = Keys.Down Then
            Me.txtFCountryCode.SelectAll()
            Me.txtFCountryCode.Focus()
        ElseIf e.KeyCode = Keys.Up Then
            Me.txtCountryCode.SelectAll()
            Me.txtCountryCode.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Enter in the fax country code moves on to the fax number.
    ''' </summary>
    Private Sub txtFCountryCode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFCountryCode.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            Me.txtFaxNo.SelectAll()
            Me.txtFaxNo.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Up returns to the phone field, the reverse of the phone field's forward step.
    ''' </summary>
    Private Sub txtFCountryCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFCountryCode.KeyDown
        If e.KeyCode = Keys.Down Then
            Me.txtFaxNo.SelectAll()
            Me.txtFaxNo.Focus()
        ElseIf e.KeyCode = Keys.Up Then
            Me.txtPhone.SelectAll()
            Me.txtPhone.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Enter in the fax number moves to the company URL field, the last field in the chain.
    ''' </summary>
    Private Sub txtFaxNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFaxNo.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            Me.txtCompanyURL.SelectAll()
            Me.txtCompanyURL.Focus()
        End If
    End Sub

    Private Sub txtFaxNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFaxNo.KeyDown
        If e.KeyCode = Keys.Down Then
            Me.txtCompanyURL.SelectAll()
            Me.txtCompanyURL.Focus()
        ElseIf e.KeyCode = Keys.Up Then
            Me.txtFCountryCode.SelectAll()
            Me.txtFCountryCode.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The URL field handles only KeyDown. With no KeyPress handler, Enter leaves focus where it
    ''' is.
    ''' </summary>
    Private Sub txtCompanyURL_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCompanyURL.KeyDown
        ' Down is matched but deliberately does nothing, so the forward chain ends at this field.
        If e.KeyCode = Keys.Down Then
        ElseIf e.KeyCode = Keys.Up Then
            Me.txtFaxNo.SelectAll()
            Me.txtFaxNo.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Nothing is set up on load, so the fields start with whatever content they already have, and
    ''' the country code copy happens only through the key handlers above.
    ''' </summary>
    Private Sub XtraUserCtrlEnterCompanyInfo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub
End Class
