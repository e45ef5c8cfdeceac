' Turns the dialog's inputs into one server-control markup tag for a web input field, and keeps
' related options consistent while the user edits. cmdAccept_Click checks that a field name is
' given, calls GetWebInputTag for the kind in mobj_WebInputControlType, adds the optional label in
' front, stores the result in mstr_WebInputHTMLTag and closes with OK; lnkGetTag only previews the
' same tag into txtTag. Drop-down and radio kinds read the rows of dsItems table 0, where the
' ItemsAreTiedTo* checks decide which per-item lists are emitted and the Get*AsCommaList helpers
' walk the same rows in the same order. The CheckedChanged handlers tie options together: the
' state list and the card-type list each empty the item table and lock item entry, and a
' credit-card field forces encryption on.
Partial Public Class frmWebInputTagDialogPicker

    Inherits WC_WindowsForm

#Region " Enums "

    ''' <summary>
    ''' Selects which branch of GetWebInputTag runs and so which tag name and attributes are
    ''' produced; the values 0 to 4 are only compared, never emitted.
    ''' </summary>
    Enum WebInputControlTypeEnum
        TextBox = 0
        CheckBox = 1
        DropDownList = 2
        RadioButtonList = 3
        SubmitButton = 4
    End Enum


#End Region

    ''' <summary>
    ''' Builds each attribute as its own fragment with a leading space and a double-quoted value,
    ''' left empty when unused, so the final concatenation skips unused ones. For example, a TextBox
    ''' with question "Email", Required checked and width "200" yields &lt;prefix:WebInputTextBox
    ''' ID="id" runat="server" Question="Email" Required="True" Width="200" /&gt;, where prefix and
    ''' id come from mstr_WebInputControlTagIdentifier and mstr_WebInputControlID.
    ''' </summary>
    Private Function GetWebInputTag(ByVal WebInputControlType As WebInputControlTypeEnum) As String


        ' Stays empty if an exception is thrown, but the Catch rethrows, so callers never see an
        ' empty string from a failure.
        Dim mstr_ReturnValue As String = ""

        Try
            ' Receives the parsed checkbox price from TryParse; the number itself is never written
            ' to the tag, only used to pass the parse test.
            Dim mstr_RevenueItemPrice As Double = 0
            ' Chr(34) is the double quote that wraps every attribute value.
            Dim mstr_Quote As String = Chr(34)
            Dim mstr_Question As String = ""

            ' Every fragment starts empty, so any option that is not set adds nothing to the tag.
            Dim mstr_Required As String = ""
            Dim mstr_NumberValidation As String = ""
            Dim mstr_DateValidation As String = ""
            Dim mstr_Encrypt As String = ""
            Dim mstr_ControlType As String = ""
            Dim mstr_Items As String = ""
            Dim mstr_Text As String = ""
            Dim mstr_Height As String = ""
            Dim mstr_Width As String = ""
            Dim mstr_MultiLine As String = ""
            Dim mstr_NavigateTo As String = ""
            Dim mstr_DefaultItem As String = ""
            Dim mstr_ConfirmationMessage As String = ""
            Dim mstr_ThankYouMessage As String = ""
            Dim mstr_EmailTo As String = ""
            Dim mstr_DisableButtonAfterSubmit As String = ""
            Dim mstr_ProfileFieldName As String = ""
            Dim mstr_ProfileIndicators As String = ""
            Dim mstr_ClearValueOnSubmit As String = ""
            Dim mstr_CreateProfile1 As String = ""
            Dim mstr_CreateProfile2 As String = ""
            Dim mstr_CreateInvoice As String = ""
            Dim mstr_CreatePayment As String = ""
            Dim mstr_RevenueItemNumber As String = ""
            Dim mstr_RevenueItemPriceString As String = ""
            Dim mstr_PaymentTypeID As String = ""
            Dim mstr_AffCode As String = ""
            Dim mstr_ProfileIndicatorAffCode As String = ""
            Dim mstr_CategoryID As String = ""
            Dim mstr_ProfileIndicatorCategoryID As String = ""
            Dim mstr_SubCategoryID As String = ""
            Dim mstr_ProfileIndicatorSubCategoryID As String = ""
            Dim mstr_StateDropDown As String = ""
            Dim mstr_CreditCardTypeList As String = ""
            Dim mstr_CreditCardNumberField As String = ""
            Dim mstr_ProfileIndicatorBilling As String = ""
            Dim mstr_ProfileIndicatorMember As String = ""
            Dim mstr_RelationTypeID As String = ""
            Dim mstr_ShowCreditCardAddress1 As String = ""
            Dim mstr_ShowCreditCardAddress2 As String = ""
            Dim mstr_ShowCreditCardCity As String = ""
            Dim mstr_ShowCreditCardState As String = ""
            Dim mstr_ShowCreditCardZip As String = ""
            Dim mstr_ShowCreditCardZipExt As String = ""
            Dim mstr_ShowCreditCardPhoneNumber As String = ""
            Dim mstr_Profile1IsOrg As String = ""
            Dim mstr_Profile2IsOrg As String = ""
            Dim mstr_RequireLogin As String = ""
            Dim mstr_LoginMessage As String = ""

            ' Added for every kind, even when the question text is empty; the SubmitButton branch
            ' later blanks it, and cmdAccept_Click refuses an empty question for the other kinds.
            mstr_Question = " Question=" & mstr_Quote & txtQuestion.Text.Trim & mstr_Quote

            ' intTemp only tests whether the text is a whole number; the tag receives the trimmed
            ' text. "150" gives Height="150", while "150px" or an empty box gives no Height at
            ' all.
            Dim intTemp As Integer = 0
            If (Integer.TryParse(txtHeight.Text.Trim, intTemp) = True) Then
                mstr_Height = " Height=" & mstr_Quote & txtHeight.Text.Trim & mstr_Quote
            End If

            If (Integer.TryParse(txtWidth.Text.Trim, intTemp) = True) Then
                mstr_Width = " Width=" & mstr_Quote & txtWidth.Text.Trim & mstr_Quote
            End If

            ' Index 0 means no profile field is chosen, and then neither ProfileFieldName nor
            ' ProfileIndicators is written. Indicator index 0 maps to "1", 1 to "2", 2 to "1,2",
            ' and anything else, including -1 with nothing selected, falls back to "1".
            If (ddProfileFieldName.SelectedIndex <> 0) Then
                mstr_ProfileFieldName = " ProfileFieldName=" & mstr_Quote & ddProfileFieldName.Text.ToString & mstr_Quote
                Select Case ddProfileIndicator.SelectedIndex
                    Case 0
                        mstr_ProfileIndicators = " ProfileIndicators=" & mstr_Quote & "1" & mstr_Quote
                    Case 1
                        mstr_ProfileIndicators = " ProfileIndicators=" & mstr_Quote & "2" & mstr_Quote
                    Case 2
                        mstr_ProfileIndicators = " ProfileIndicators=" & mstr_Quote & "1,2" & mstr_Quote
                    Case Else
                        mstr_ProfileIndicators = " ProfileIndicators=" & mstr_Quote & "1" & mstr_Quote
                End Select
            End If

            ' Only the branch for the requested kind fills its fragments; options on other tabs
            ' are ignored even if they are set.
            Select Case WebInputControlType
                Case WebInputControlTypeEnum.TextBox
                    mstr_ControlType = "WebInputTextBox"

                    ' A blank default text adds no Text attribute rather than an empty one.
                    If (txtDefaultText.Text.Trim <> String.Empty) Then
                        mstr_Text = " Text=" & mstr_Quote & txtDefaultText.Text.Trim & mstr_Quote
                    End If

                    If (chkMultiLine.Checked = True) Then
                        mstr_MultiLine = " MultiLine=" & mstr_Quote & "True" & mstr_Quote
                    End If

                    If (chkRequired.Checked = True) Then
                        mstr_Required = " Required=" & mstr_Quote & "True" & mstr_Quote
                    End If

                    If (chkNumberValidation.Checked = True) Then
                        mstr_NumberValidation = " NumberValidation=" & mstr_Quote & "True" & mstr_Quote
                    End If

                    If (chkDateValidation.Checked = True) Then
                        mstr_DateValidation = " DateValidation=" & mstr_Quote & "True" & mstr_Quote
                    End If

                    If (chkEncrypt.Checked = True) Then
                        mstr_Encrypt = " Encrypt=" & mstr_Quote & "True" & mstr_Quote
                    End If

                    If (chkTXTClearValueOnSubmit.Checked = True) Then
                        mstr_ClearValueOnSubmit = " ClearValueOnSubmit=" & mstr_Quote & "True" & mstr_Quote
                    End If

                    ' Checking the credit-card box also forces Encrypt on (see
                    ' chkCreditCard_CheckedChanged), so a card field normally carries both
                    ' Encrypt="True" and CreditCardNumberField="True" along with the address flags
                    ' below.
                    If (chkCreditCard.Checked = True) Then
                        mstr_CreditCardNumberField = " CreditCardNumberField=" & mstr_Quote & "True" & mstr_Quote
                    End If

                    If (chkCreditCarShowAddress1.Checked = True) Then
                        mstr_ShowCreditCardAddress1 = " ShowCreditCardAddress1=" & mstr_Quote & "True" & mstr_Quote
                    End If

                    If (chkCreditCarShowAddress2.Checked = True) Then
                        mstr_ShowCreditCardAddress2 = " ShowCreditCardAddress2=" & mstr_Quote & "True" & mstr_Quote
                    End If

                    If (chkCreditCarShowCity.Checked = True) Then
                        mstr_ShowCreditCardCity = " ShowCreditCardCity=" & mstr_Quote & "True" & mstr_Quote
                    End If

                    If (chkCreditCarShowState.Checked = True) Then
                        mstr_ShowCreditCardState = " ShowCreditCardState=" & mstr_Quote & "True" & mstr_Quote
                    End If

                    If (chkCreditCarShowZip.Checked = True) Then
                        mstr_ShowCreditCardZip = " ShowCreditCardZip=" & mstr_Quote & "True" & mstr_Quote
                    End If

                    If (chkCreditCarShowZipExt.Checked = True) Then
                        mstr_ShowCreditCardZipExt = " ShowCreditCardZipExt=" & mstr_Quote & "True" & mstr_Quote
                    End If

                    If (chkCreditCarShowPhoneNumber.Checked = True) Then
                        mstr_ShowCreditCardPhoneNumber = " ShowCreditCardPhoneNumber=" & mstr_Quote & "True" & mstr_Quote
                    End If


                Case WebInputControlTypeEnum.CheckBox
                    mstr_ControlType = "WebInputCheckBox"

                    If (chkCHKClearValueOnSubmit.Checked = True) Then
                        mstr_ClearValueOnSubmit = " ClearValueOnSubmit=" & mstr_Quote & "True" & mstr_Quote
                    End If

                    ' Index 0 means no revenue item. The price is written only when it parses as a
                    ' number and is above zero, and it is written exactly as typed: "25.50" gives
                    ' RevenueItemPrice="25.50", while "0", "-5" or "abc" leave only
                    ' RevenueItemNumber.
                    If (ddCHKRevenueItem.SelectedIndex <> 0) Then
                        mstr_RevenueItemNumber = " RevenueItemNumber=" & mstr_Quote & ddCHKRevenueItem.SelectedValue.ToString & mstr_Quote
                        If (Double.TryParse(txtCHKPrice.Text.Trim, mstr_RevenueItemPrice) = True) Then
                            If (CType(txtCHKPrice.Text.Trim, Double) > 0) Then
                                mstr_RevenueItemPriceString = " RevenueItemPrice=" & mstr_Quote & txtCHKPrice.Text.Trim & mstr_Quote
                            End If
                        End If
                    End If

                    ' Uses SelectedValue rather than the index, so the tag carries the payment
                    ' type's ID; index 0 means none.
                    If (ddCHKPaymentType.SelectedIndex <> 0) Then
                        mstr_PaymentTypeID = " PaymentTypeID=" & mstr_Quote & ddCHKPaymentType.SelectedValue.ToString & mstr_Quote
                    End If


                Case WebInputControlTypeEnum.DropDownList
                    mstr_ControlType = "WebInputDropDownList"

                    ' A blank default item adds no DefaultItem attribute.
                    If (txtDefaultItem.Text.Trim <> String.Empty) Then
                        mstr_DefaultItem = " DefaultItem=" & mstr_Quote & txtDefaultItem.Text.Trim & mstr_Quote
                    End If

                    If (chkStateDropDown.Checked = True) Then
                        mstr_StateDropDown = " StateDropDown=" & mstr_Quote & "True" & mstr_Quote
                    End If

                    If (chkDDRDOCreditCardTypes.Checked = True) Then
                        mstr_CreditCardTypeList = " CreditCardTypeList=" & mstr_Quote & "True" & mstr_Quote
                    End If

                    ' With no rows no Items attribute is written, and none of the per-item lists
                    ' either. Each tie check is true if any row has a value, and then the whole
                    ' column is emitted, one entry per row, so positions line up with Items. For
                    ' rows "Gold" (revenue item 5) and "Silver" (revenue item 0), the result is
                    ' Items="Gold,Silver" RevenueItemNumbers="5,0".
                    If (dsItems.Tables(0).Rows.Count > 0) Then
                        mstr_Items = " Items=" & mstr_Quote & GetItemsAsCommaList() & mstr_Quote

                        If (ItemsAreTiedToRevenueItems() = True) Then
                            mstr_RevenueItemPriceString = " RevenueItemPrices=" & mstr_Quote & GetRevenueItemPricesAsCommaList() & mstr_Quote
                            mstr_RevenueItemNumber = " RevenueItemNumbers=" & mstr_Quote & GetRevenueItemNumbersAsCommaList() & mstr_Quote
                        End If

                        If (ItemsAreTiedToPaymentTypes() = True) Then
                            mstr_PaymentTypeID = " PaymentTypeIDs=" & mstr_Quote & GetPaymentTypeIDsAsCommaList() & mstr_Quote
                        End If

                        If (ItemsAreTiedToAffCodes() = True) Then
                            mstr_AffCode = " AffCodes=" & mstr_Quote & GetAffCodesAsCommaList() & mstr_Quote
                            ' The indicator is the list index plus one, so the first entry writes
                            ' "1" and the second "2"; this differs from the fixed mapping used for
                            ' ProfileIndicators above.
                            mstr_ProfileIndicatorAffCode = " ProfileIndicatorAffCode=" & mstr_Quote & (ddDDRDOAffCodeProfileIndicator.SelectedIndex + 1).ToString & mstr_Quote
                        End If

                        If (ItemsAreTiedToCategorys() = True) Then
                            mstr_CategoryID = " CategoryIDs=" & mstr_Quote & GetCategoryIDsAsCommaList() & mstr_Quote
                            mstr_ProfileIndicatorCategoryID = " ProfileIndicatorCategoryID=" & mstr_Quote & (ddDDRDOCategoryProfileIndicator.SelectedIndex + 1).ToString & mstr_Quote
                        End If

                        If (ItemsAreTiedToSubCategorys() = True) Then
                            mstr_SubCategoryID = " SubCategoryIDs=" & mstr_Quote & GetSubCategoryIDsAsCommaList() & mstr_Quote
                            mstr_ProfileIndicatorSubCategoryID = " ProfileIndicatorSubCategoryID=" & mstr_Quote & (ddDDRDOSubCategoryProfileIndicator.SelectedIndex + 1).ToString & mstr_Quote
                        End If

                    End If


                ' Matches the drop-down branch except for the tag name WebInputRadioButton and the
                ' lack of a StateDropDown option.
                Case WebInputControlTypeEnum.RadioButtonList
                    mstr_ControlType = "WebInputRadioButton"

                    If (txtDefaultItem.Text.Trim <> String.Empty) Then
                        mstr_DefaultItem = " DefaultItem=" & mstr_Quote & txtDefaultItem.Text.Trim & mstr_Quote
                    End If

                    If (chkDDRDOCreditCardTypes.Checked = True) Then
                        mstr_CreditCardTypeList = " CreditCardTypeList=" & mstr_Quote & "True" & mstr_Quote
                    End If

                    ' Same item-list rules as the drop-down: per-item lists are written only when
                    ' at least one row is tied, and then they cover every row.
                    If (dsItems.Tables(0).Rows.Count > 0) Then
                        mstr_Items = " Items=" & mstr_Quote & GetItemsAsCommaList() & mstr_Quote

                        If (ItemsAreTiedToRevenueItems() = True) Then
                            mstr_RevenueItemPriceString = " RevenueItemPrices=" & mstr_Quote & GetRevenueItemPricesAsCommaList() & mstr_Quote
                            mstr_RevenueItemNumber = " RevenueItemNumbers=" & mstr_Quote & GetRevenueItemNumbersAsCommaList() & mstr_Quote
                        End If

                        If (ItemsAreTiedToPaymentTypes() = True) Then
                            mstr_PaymentTypeID = " PaymentTypeIDs=" & mstr_Quote & GetPaymentTypeIDsAsCommaList() & mstr_Quote
                        End If

                        If (ItemsAreTiedToAffCodes() = True) Then
                            mstr_AffCode = " AffCodes=" & mstr_Quote & GetAffCodesAsCommaList() & mstr_Quote
                            mstr_ProfileIndicatorAffCode = " ProfileIndicatorAffCode=" & mstr_Quote & (ddDDRDOAffCodeProfileIndicator.SelectedIndex + 1).ToString & mstr_Quote
                        End If

                        If (ItemsAreTiedToCategorys() = True) Then
                            mstr_CategoryID = " CategoryIDs=" & mstr_Quote & GetCategoryIDsAsCommaList() & mstr_Quote
                            mstr_ProfileIndicatorCategoryID = " ProfileIndicatorCategoryID=" & mstr_Quote & (ddDDRDOCategoryProfileIndicator.SelectedIndex + 1).ToString & mstr_Quote
                        End If

                        If (ItemsAreTiedToSubCategorys() = True) Then
                            mstr_SubCategoryID = " SubCategoryIDs=" & mstr_Quote & GetSubCategoryIDsAsCommaList() & mstr_Quote
                            mstr_ProfileIndicatorSubCategoryID = " ProfileIndicatorSubCategoryID=" & mstr_Quote & (ddDDRDOSubCategoryProfileIndicator.SelectedIndex + 1).ToString & mstr_Quote
                        End If

                    End If

                ' A submit button has no question, so Question is cleared here; this matches
                ' cmdAccept_Click, which does not ask for a field name for this kind.
                Case WebInputControlTypeEnum.SubmitButton
                    mstr_ControlType = "WebInputSubmit"

                    mstr_Question = ""
                    If (txtNavigateTo.Text.Trim <> String.Empty) Then
                        mstr_NavigateTo = " NavigateTo=" & mstr_Quote & txtNavigateTo.Text.Trim & mstr_Quote
                    End If

                    If (txtConfirmationMessage.Text.Trim <> String.Empty) Then
                        mstr_ConfirmationMessage = " ConfirmationMessage=" & mstr_Quote & txtConfirmationMessage.Text.Trim & mstr_Quote
                    End If

                    If (txtThankYouMessage.Text.Trim <> String.Empty) Then
                        mstr_ThankYouMessage = " ThankYouMessage=" & mstr_Quote & txtThankYouMessage.Text.Trim & mstr_Quote
                    End If

                    If (txtEmailTo.Text.Trim <> String.Empty) Then
                        mstr_EmailTo = " EmailTo=" & mstr_Quote & txtEmailTo.Text.Trim & mstr_Quote
                    End If

                    If (chkDisableSubmitButton.Checked = True) Then
                        mstr_DisableButtonAfterSubmit = " DisableButtonAfterSubmit=" & mstr_Quote & "True" & mstr_Quote
                    End If

                    If (chkCreateProfile1.Checked = True) Then
                        mstr_CreateProfile1 = " CreateProfile1=" & mstr_Quote & "True" & mstr_Quote
                    End If

                    If (chkCreateProfile2.Checked = True) Then
                        mstr_CreateProfile2 = " CreateProfile2=" & mstr_Quote & "True" & mstr_Quote
                    End If

                    If (chkCreateInvoice.Checked = True) Then
                        mstr_CreateInvoice = " CreateInvoice=" & mstr_Quote & "True" & mstr_Quote
                    End If

                    If (chkCreatePayment.Checked = True) Then
                        mstr_CreatePayment = " CreatePayment=" & mstr_Quote & "True" & mstr_Quote
                    End If

                    ' Writes the list index itself, not the index plus one, and only when above 0,
                    ' so index 0 means none and index 2 writes ProfileIndicatorBilling="2".
                    If (ddProfileIndicatorBilling.SelectedIndex > 0) Then
                        mstr_ProfileIndicatorBilling = " ProfileIndicatorBilling=" & mstr_Quote & ddProfileIndicatorBilling.SelectedIndex.ToString & mstr_Quote
                    End If

                    If (ddProfileIndicatorMember.SelectedIndex > 0) Then
                        mstr_ProfileIndicatorMember = " ProfileIndicatorMember=" & mstr_Quote & ddProfileIndicatorMember.SelectedIndex.ToString & mstr_Quote
                    End If

                    ' Writes the selected relation type's ID taken from SelectedValue; index 0
                    ' means none.
                    If (ddRelationType.SelectedIndex > 0) Then
                        mstr_RelationTypeID = " RelationTypeID=" & mstr_Quote & ddRelationType.SelectedValue.ToString & mstr_Quote
                    End If

                    If (chkProfile1IsOrg.Checked = True) Then
                        mstr_Profile1IsOrg = " Profile1IsOrg=" & mstr_Quote & "True" & mstr_Quote
                    End If

                    If (chkProfile2IsOrg.Checked = True) Then
                        mstr_Profile2IsOrg = " Profile2IsOrg=" & mstr_Quote & "True" & mstr_Quote
                    End If

                    ' LoginMessage is written whenever login is required, even when the message
                    ' box is blank, which gives LoginMessage="".
                    If (chkRequireLogin.Checked = True) Then
                        mstr_RequireLogin = " RequireLogin=" & mstr_Quote & "True" & mstr_Quote
                        mstr_LoginMessage = " LoginMessage=" & mstr_Quote & txtLoginMessage.Text.Trim & mstr_Quote
                    End If

            End Select

            ' Attributes always appear in this fixed order, whatever the kind; only the fragments
            ' set above have content. The tag is self-closing and always carries ID and
            ' runat="server" after the prefix and tag name.
            mstr_ReturnValue = ("<" & mstr_WebInputControlTagIdentifier & ":" & mstr_ControlType & " ID=" & mstr_Quote & mstr_WebInputControlID & mstr_Quote & " runat=" & mstr_Quote & "server" & mstr_Quote & mstr_Question & _
                                        mstr_Required & mstr_NumberValidation & mstr_DateValidation & mstr_Encrypt & _
                                        mstr_Items & mstr_Text & _
                                        mstr_Height & mstr_Width & _
                                        mstr_MultiLine & _
                                        mstr_NavigateTo & _
                                        mstr_ConfirmationMessage & _
                                        mstr_ThankYouMessage & _
                                        mstr_EmailTo & _
                                        mstr_ProfileFieldName & _
                                        mstr_ProfileIndicators & _
                                        mstr_ClearValueOnSubmit & _
                                        mstr_AffCode & _
                                        mstr_ProfileIndicatorAffCode & _
                                        mstr_StateDropDown & _
                                        mstr_DefaultItem & _
                                        mstr_RevenueItemNumber & _
                                        mstr_RevenueItemPriceString & _
                                        mstr_CategoryID & _
                                        mstr_ProfileIndicatorCategoryID & _
                                        mstr_SubCategoryID & _
                                        mstr_ProfileIndicatorSubCategoryID & _
                                        mstr_PaymentTypeID & _
                                        mstr_DisableButtonAfterSubmit & _
                                        mstr_CreditCardTypeList & _
                                        mstr_CreditCardNumberField & _
                                        mstr_CreateProfile1 & _
                                        mstr_CreateProfile2 & _
                                        mstr_CreateInvoice & _
                                        mstr_CreatePayment & _
                                        mstr_ProfileIndicatorBilling & _
                                        mstr_ProfileIndicatorMember & _
                                        mstr_RelationTypeID & _
                                        mstr_ShowCreditCardAddress1 & _
                                        mstr_ShowCreditCardAddress2 & _
                                        mstr_ShowCreditCardCity & _
                                        mstr_ShowCreditCardState & _
                                        mstr_ShowCreditCardZip & _
                                        mstr_ShowCreditCardZipExt & _
                                        mstr_ShowCreditCardPhoneNumber & _
                                        mstr_Profile1IsOrg & _
                                        mstr_Profile2IsOrg & _
                                        mstr_RequireLogin & _
                                        mstr_LoginMessage & _
                                        " />")

        Catch excError As System.Exception
            ' Passes any failure, such as a bad value in the item table, up to the calling
            ' handler.
            Throw excError
        End Try

        Return mstr_ReturnValue
    End Function

    ''' <summary>
    ''' Joins the Descr column of every item row with commas in row order. The first-item test
    ''' checks the text built so far, not the row position, so leading empty values add no comma:
    ''' values "", "A", "B" give "A,B". The other list builders follow the same pattern.
    ''' </summary>
    Public Function GetItemsAsCommaList() As String
        Dim mstr_ReturnValue As String = ""
        Dim drwItem As DataRow
        For Each drwItem In dsItems.Tables(0).Rows
            If (mstr_ReturnValue = String.Empty) Then
                mstr_ReturnValue = drwItem("Descr").ToString
            Else
                mstr_ReturnValue &= "," & drwItem("Descr").ToString
            End If
        Next
        Return mstr_ReturnValue
    End Function

    ''' <summary>
    ''' Lists RevenueItemNumber for every row, untied rows included, so the list stays parallel to
    ''' the Items list; it is used only after ItemsAreTiedToRevenueItems returns True.
    ''' </summary>
    Public Function GetRevenueItemNumbersAsCommaList() As String
        Dim mstr_ReturnValue As String = ""
        Dim drwItem As DataRow
        For Each drwItem In dsItems.Tables(0).Rows
            If (mstr_ReturnValue = String.Empty) Then
                mstr_ReturnValue = drwItem("RevenueItemNumber").ToString
            Else
                mstr_ReturnValue &= "," & drwItem("RevenueItemNumber").ToString
            End If
        Next
        Return mstr_ReturnValue
    End Function

    ''' <summary>
    ''' Lists each row's RevenueItemPrice as its ToString text, in the same row order as the revenue
    ''' item numbers written beside it.
    ''' </summary>
    Public Function GetRevenueItemPricesAsCommaList() As String
        Dim mstr_ReturnValue As String = ""
        Dim drwItem As DataRow
        For Each drwItem In dsItems.Tables(0).Rows
            If (mstr_ReturnValue = String.Empty) Then
                mstr_ReturnValue = drwItem("RevenueItemPrice").ToString
            Else
                mstr_ReturnValue &= "," & drwItem("RevenueItemPrice").ToString
            End If
        Next

        Return mstr_ReturnValue
    End Function

    ''' <summary>
    ''' Returns True at the first row whose RevenueItemNumber converts to an Integer above zero, and
    ''' stops scanning there; an empty table or all zeros gives False.
    ''' </summary>
    Public Function ItemsAreTiedToRevenueItems() As Boolean
        Dim mbol_ReturnValue As Boolean = False
        Dim drwItem As DataRow

        Try
            For Each drwItem In dsItems.Tables(0).Rows
                If (CType(drwItem("RevenueItemNumber"), Integer) > 0) Then
                    mbol_ReturnValue = True
                    Exit For
                End If
            Next

        Catch excError As System.Exception
            Throw excError
        End Try
        Return mbol_ReturnValue
    End Function

    ''' <summary>
    ''' Lists PaymentTypeID for every row in row order, for the PaymentTypeIDs attribute.
    ''' </summary>
    Public Function GetPaymentTypeIDsAsCommaList() As String
        Dim mstr_ReturnValue As String = ""
        Dim drwItem As DataRow
        For Each drwItem In dsItems.Tables(0).Rows
            If (mstr_ReturnValue = String.Empty) Then
                mstr_ReturnValue = drwItem("PaymentTypeID").ToString
            Else
                mstr_ReturnValue &= "," & drwItem("PaymentTypeID").ToString
            End If
        Next
        Return mstr_ReturnValue
    End Function

    ''' <summary>
    ''' True when any row's PaymentTypeID is above zero; the scan ends at the first match.
    ''' </summary>
    Public Function ItemsAreTiedToPaymentTypes() As Boolean
        Dim mbol_ReturnValue As Boolean = False
        Dim drwItem As DataRow

        Try
            For Each drwItem In dsItems.Tables(0).Rows
                If (CType(drwItem("PaymentTypeID"), Integer) > 0) Then
                    mbol_ReturnValue = True
                    Exit For
                End If
            Next

        Catch excError As System.Exception
            Throw excError
        End Try
        Return mbol_ReturnValue
    End Function

    ''' <summary>
    ''' Lists each row's AffCode text in row order, including "NONE" or blank entries, so positions
    ''' still match Items.
    ''' </summary>
    Public Function GetAffCodesAsCommaList() As String
        Dim mstr_ReturnValue As String = ""
        Dim drwItem As DataRow
        For Each drwItem In dsItems.Tables(0).Rows
            If (mstr_ReturnValue = String.Empty) Then
                mstr_ReturnValue = drwItem("AffCode").ToString
            Else
                mstr_ReturnValue &= "," & drwItem("AffCode").ToString
            End If
        Next
        Return mstr_ReturnValue
    End Function

    ''' <summary>
    ''' A code counts as tied when it is not blank and is not "NONE" in any letter case after
    ''' trimming, so "none " is treated as untied. Both tests run for each row because And does not
    ''' short-circuit.
    ''' </summary>
    Public Function ItemsAreTiedToAffCodes() As Boolean
        Dim mbol_ReturnValue As Boolean = False
        Dim drwItem As DataRow

        Try
            For Each drwItem In dsItems.Tables(0).Rows
                If (drwItem("AffCode").ToString.ToUpper.Trim <> "NONE" And drwItem("AffCode").ToString.Trim <> "") Then
                    mbol_ReturnValue = True
                    Exit For
                End If
            Next

        Catch excError As System.Exception
            Throw excError
        End Try
        Return mbol_ReturnValue
    End Function

    ''' <summary>
    ''' Lists CategoryID for every row in row order, for the CategoryIDs attribute.
    ''' </summary>
    Public Function GetCategoryIDsAsCommaList() As String
        Dim mstr_ReturnValue As String = ""
        Dim drwItem As DataRow
        For Each drwItem In dsItems.Tables(0).Rows
            If (mstr_ReturnValue = String.Empty) Then
                mstr_ReturnValue = drwItem("CategoryID").ToString
            Else
                mstr_ReturnValue &= "," & drwItem("CategoryID").ToString
            End If
        Next
        Return mstr_ReturnValue
    End Function

    ''' <summary>
    ''' True when any row's CategoryID is above zero; this also decides whether
    ''' ProfileIndicatorCategoryID is written.
    ''' </summary>
    Public Function ItemsAreTiedToCategorys() As Boolean
        Dim mbol_ReturnValue As Boolean = False
        Dim drwItem As DataRow

        Try
            For Each drwItem In dsItems.Tables(0).Rows
                If (CType(drwItem("CategoryID"), Integer) > 0) Then
                    mbol_ReturnValue = True
                    Exit For
                End If
            Next

        Catch excError As System.Exception
            Throw excError
        End Try
        Return mbol_ReturnValue
    End Function

    ''' <summary>
    ''' Lists SubCategoryID for every row in row order, for the SubCategoryIDs attribute.
    ''' </summary>
    Public Function GetSubCategoryIDsAsCommaList() As String
        Dim mstr_ReturnValue As String = ""
        Dim drwItem As DataRow
        For Each drwItem In dsItems.Tables(0).Rows
            If (mstr_ReturnValue = String.Empty) Then
                mstr_ReturnValue = drwItem("SubCategoryID").ToString
            Else
                mstr_ReturnValue &= "," & drwItem("SubCategoryID").ToString
            End If
        Next
        Return mstr_ReturnValue
    End Function

    ''' <summary>
    ''' True when any row's SubCategoryID is above zero; the scan ends at the first match.
    ''' </summary>
    Public Function ItemsAreTiedToSubCategorys() As Boolean
        Dim mbol_ReturnValue As Boolean = False
        Dim drwItem As DataRow

        Try
            For Each drwItem In dsItems.Tables(0).Rows
                If (CType(drwItem("SubCategoryID"), Integer) > 0) Then
                    mbol_ReturnValue = True
                    Exit For
                End If
            Next

        Catch excError As System.Exception
            Throw excError
        End Try
        Return mbol_ReturnValue
    End Function


    ''' <summary>
    ''' Setting DialogResult closes a dialog shown with ShowDialog, and mstr_WebInputHTMLTag is not
    ''' updated on this path.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub cmdAccept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAccept.Click

        ' A question is required for every kind except a submit button. Both conditions are
        ' checked because And does not short-circuit. On failure the dialog stays open, since
        ' DialogResult is not set.
        If (txtQuestion.Text.Trim = String.Empty And mobj_WebInputControlType <> WebInputControlTypeEnum.SubmitButton) Then
            MessageBox.Show("You must enter a field name.", "message", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
        Else

            ' The stored tag is what the caller reads after OK; building it before setting
            ' DialogResult means a thrown exception leaves the dialog open.
            mstr_WebInputHTMLTag = GetWebInputTag(mobj_WebInputControlType)

            ' txtLabel is filled from the question when focus leaves txtQuestion, so by default
            ' the label repeats the question. The label goes in front of the tag, separated by the
            ' HtmlEncode result of a five-space string.
            If (txtLabel.Text.Trim <> String.Empty) Then
                mstr_WebInputHTMLTag = txtLabel.Text.Trim & System.Web.HttpUtility.HtmlEncode("     ") & mstr_WebInputHTMLTag
            End If


            Me.DialogResult = Windows.Forms.DialogResult.OK

        End If


    End Sub


    ''' <summary>
    ''' Handles KeyDown despite its name. Tab from the width box jumps to the first field of the tab
    ''' page now selected, so focus moves into the current kind's options; a tab index other than 0
    ''' to 3 leaves focus alone.
    ''' </summary>
    Private Sub txtWidth_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtWidth.KeyDown
        If (e.KeyCode = System.Windows.Forms.Keys.Tab) Then
            Select Case TabControl1.SelectedIndex
                Case 0
                    txtDefaultText.Focus()
                Case 1
                    txtDDRDOItemDescr.Focus()
                Case 2
                    chkCHKClearValueOnSubmit.Focus()
                Case 3
                    txtConfirmationMessage.Focus()
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Previews the tag without the question check or the label, and without closing the dialog.
    ''' </summary>
    Private Sub lnkGetTag_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkGetTag.LinkClicked
        txtTag.Text = GetWebInputTag(mobj_WebInputControlType)
    End Sub

    ''' <summary>
    ''' A state drop-down supplies its own items, so the item rows are cleared and item entry is
    ''' locked. Disabling the card-type box keeps the two options exclusive. Unchecking unlocks the
    ''' controls but does not bring back the cleared rows.
    ''' </summary>
    Private Sub chkStateDropDown_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkStateDropDown.CheckedChanged
        If (chkStateDropDown.Checked = True) Then
            dsItems.Tables(0).Rows.Clear()
            cmdItemsAdd.Enabled = False
            cmdItemsClear.Enabled = False
            txtDDRDOItemDescr.Enabled = False
            ddDDRDORevenueItem.Enabled = False
            ddDDRDOAffCode.Enabled = False
            ddDDRDOCategory.Enabled = False
            ddDDRDOSubCategory.Enabled = False
            chkDDRDOCreditCardTypes.Enabled = False
        Else
            cmdItemsAdd.Enabled = True
            cmdItemsClear.Enabled = True
            txtDDRDOItemDescr.Enabled = True
            ddDDRDORevenueItem.Enabled = True
            ddDDRDOAffCode.Enabled = True
            ddDDRDOCategory.Enabled = True
            ddDDRDOSubCategory.Enabled = True
            chkDDRDOCreditCardTypes.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Overwrites the label every time focus leaves the question box, replacing any label the user
    ''' typed.
    ''' </summary>
    Private Sub txtQuestion_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtQuestion.Leave
        txtLabel.Text = txtQuestion.Text.Trim
    End Sub

    ''' <summary>
    ''' Ignored until mbol_IntialLoadComplete is True, so binding the list during setup does not
    ''' load subcategories. The chosen category ID is passed to GetSubCategories, and the item
    ''' description is filled with the category text only when it is still blank.
    ''' </summary>
    Private Sub ddDDRDOCategory_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddDDRDOCategory.SelectedIndexChanged
        Try
            If (Me.mbol_IntialLoadComplete = True) Then
                If (ddDDRDOCategory.SelectedValue IsNot Nothing) Then
                    GetSubCategories(CType(ddDDRDOCategory.SelectedValue, Integer))

                    If (txtDDRDOItemDescr.Text.Trim = "") Then
                        txtDDRDOItemDescr.Text = ddDDRDOCategory.Text
                    End If

                End If
            End If

        Catch excError As System.Exception
            ' The failure is recorded with time, user, database, stack trace and form name, then
            ' shown to the user; it is not rethrown, so the dialog stays usable.
            Dim mobj_ERROR_Log As New IG_Error
            mobj_ERROR_Log.ErrorDate = System.DateTime.Now.ToString
            mobj_ERROR_Log.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            mobj_ERROR_Log.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            mobj_ERROR_Log.StackTrace = excError.StackTrace
            mobj_ERROR_Log.ErrorMessage = excError.Message
            If (excError.InnerException IsNot Nothing) Then
                mobj_ERROR_Log.InnerException = excError.InnerException.ToString
            End If
            mobj_ERROR_Log.FormName = Me.Name
            mobj_ERROR_Log.RecordError()

            MessageBox.Show(excError.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' The indicator only matters once a profile field is chosen, which matches the index-0 test in
    ''' GetWebInputTag.
    ''' </summary>
    Private Sub ddProfileFieldName_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddProfileFieldName.SelectedIndexChanged
        If (ddProfileFieldName.SelectedIndex = 0) Then
            ddProfileIndicator.Enabled = False
        Else
            ddProfileIndicator.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Mirrors chkStateDropDown_CheckedChanged: card types replace the item list, so rows are
    ''' cleared and item entry is locked, and the state option is disabled so only one of the two
    ''' can be on.
    ''' </summary>
    Private Sub chkDDRDOCreditCardTypes_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkDDRDOCreditCardTypes.CheckedChanged
        If (chkDDRDOCreditCardTypes.Checked = True) Then
            dsItems.Tables(0).Rows.Clear()
            cmdItemsAdd.Enabled = False
            cmdItemsClear.Enabled = False
            txtDDRDOItemDescr.Enabled = False
            ddDDRDORevenueItem.Enabled = False
            ddDDRDOAffCode.Enabled = False
            ddDDRDOCategory.Enabled = False
            ddDDRDOSubCategory.Enabled = False
            chkStateDropDown.Enabled = False
        Else
            cmdItemsAdd.Enabled = True
            cmdItemsClear.Enabled = True
            txtDDRDOItemDescr.Enabled = True
            ddDDRDORevenueItem.Enabled = True
            ddDDRDOAffCode.Enabled = True
            ddDDRDOCategory.Enabled = True
            ddDDRDOSubCategory.Enabled = True
            chkStateDropDown.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' A card number field always gets encryption: Encrypt is checked and locked, and every address
    ''' and phone display option is enabled and turned on by default.
    ''' </summary>
    Private Sub chkCreditCard_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkCreditCard.CheckedChanged
        If (chkCreditCard.Checked = True) Then
            chkEncrypt.Checked = True
            chkEncrypt.Enabled = False

            chkCreditCarShowAddress1.Enabled = True
            chkCreditCarShowAddress1.Checked = True

            chkCreditCarShowAddress2.Enabled = True
            chkCreditCarShowAddress2.Checked = True

            chkCreditCarShowCity.Enabled = True
            chkCreditCarShowCity.Checked = True

            chkCreditCarShowState.Enabled = True
            chkCreditCarShowState.Checked = True

            chkCreditCarShowZip.Enabled = True
            chkCreditCarShowZip.Checked = True

            chkCreditCarShowZipExt.Enabled = True
            chkCreditCarShowZipExt.Checked = True

            chkCreditCarShowPhoneNumber.Enabled = True
            chkCreditCarShowPhoneNumber.Checked = True

        Else
            ' Unchecking clears Encrypt too, even if it was checked before the card box was
            ' ticked, and turns off and disables every display option so none of them reaches the
            ' tag.
            chkEncrypt.Enabled = True
            chkEncrypt.Checked = False

            chkCreditCarShowAddress1.Enabled = False
            chkCreditCarShowAddress1.Checked = False

            chkCreditCarShowAddress2.Enabled = False
            chkCreditCarShowAddress2.Checked = False

            chkCreditCarShowCity.Enabled = False
            chkCreditCarShowCity.Checked = False

            chkCreditCarShowState.Enabled = False
            chkCreditCarShowState.Checked = False

            chkCreditCarShowZip.Enabled = False
            chkCreditCarShowZip.Checked = False

            chkCreditCarShowZipExt.Enabled = False
            chkCreditCarShowZipExt.Checked = False

            chkCreditCarShowPhoneNumber.Enabled = False
            chkCreditCarShowPhoneNumber.Checked = False

        End If
    End Sub

End Class
