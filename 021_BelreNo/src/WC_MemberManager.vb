''' <summary>
''' Changes a profile's membership status and records the change. MakeProfileAMember and
''' MakeProfileANonMember send one batch of SQL against Profile, Member and AffPro, then may insert
''' a WC_MemberActivity through WC_MemberActivityManager.Insert on the same connection and
''' transaction. The ProfileID overloads load the profile through WC_ProfileManager first.
''' MakeProfileAMemberAndAcceptPayment fills missing settings from configuration and builds an
''' invoice. In one transaction it then creates the invoice and payment, makes the profile a member
''' and inserts a listing, committing only when the payment step reports success, and finally emails
''' a notification.
''' </summary>
Public Class WC_MemberManager
    Inherits WC_DataManagerBase

    ''' <summary>
    ''' Sets Member on and Prospect off for the profile even if it is already a member, because the
    ''' delete-then-insert pairs replace the Member row and the 'Member' AffPro code rather than
    ''' adding duplicates.
    ''' </summary>
    Public Sub MakeProfileAMember(ByVal Profile As WelviNo.WC_Profile, ByVal MemberActivityAddTypeID As Integer, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Dim ProfileSQL As String = " Update Profile Set Member = 1, Prospect = 0 Where ProfileID = " + Profile.ProfileId.ToString
        Dim MemberSQL As String = " Delete From Member Where ProfileID = " + Profile.ProfileId.ToString
        Dim MemberInsertSQL As String = " Insert Into Member(ProfileID, DateCreated, DateChanged) VALUES(" + Profile.ProfileId.ToString + ", " + WC_Data.GetDateSQLValue(System.DateTime.Today) + ", " + WC_Data.GetDateSQLValue(System.DateTime.Today) + ")"
        Dim AffiliationCodeDelete As String = " Delete From AffPro Where ProfileID = " + Profile.ProfileId.ToString + " AND AffCode = 'Member'"
        Dim AffiliationCodeSQL As String = " Insert Into AffPro(AffCode, ProfileID)Values('Member', " + Profile.ProfileId.ToString + ")"

        ' Each piece begins with a space, so plain concatenation gives one batch sent in a single
        ' ExecuteUpdateCommand call; each Delete must come before the Insert it pairs with.
        Dim sql As String = ProfileSQL & MemberSQL & MemberInsertSQL & AffiliationCodeDelete & AffiliationCodeSQL
        Dim data As WC_Data = MyBase.InitializeDataAccessLayer
        data.ExecuteUpdateCommand(sql, TransactionConnection, TransactionObject)

        ' A type ID of 0 or less skips the activity record. A positive ID that finds no type comes
        ' back with ActivityTypeID 0 and raises an exception. Only a type flagged AddCode produces
        ' an activity row, and any other type is passed over silently.
        If MemberActivityAddTypeID > 0 Then
            'Get the add code
            Dim MAManager As New WC_MemberActivityTypeManager
            Dim MAAddType As WelviNo.WC_MemberActivityType = MAManager.GetMemberActivityType(MemberActivityAddTypeID)
            If MAAddType.ActivityTypeID = 0 Then
                Throw New Exception("The memberactivityaddtypeid is not valid.")
            End If
            If MAAddType.AddCode = True Then
                Dim AManager As New WC_MemberActivityManager
                Dim AAdd As New WelviNo.WC_MemberActivity
                AAdd.ActivityDate = Date.Today
                AAdd.ProfileID = Profile.ProfileId
                AAdd.ActivityType = MAAddType.ActivityType
                AAdd.ActivityTypeID = MAAddType.ActivityTypeID
                AAdd.DateChanged = Date.Today
                AAdd.DateCreated = Date.Today
                ' The activity is inserted on the caller's connection and transaction, so it
                ' commits together with the membership change.
                AManager.Insert(AAdd, TransactionConnection, TransactionObject)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Loads the profile by ID and forwards every argument to the WC_Profile overload.
    ''' </summary>
    Public Sub MakeProfileAMember(ByVal ProfileID As Integer, ByVal MemberActivityAddTypeID As Integer, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Dim PManager As New WC_ProfileManager
        Dim Profile As WelviNo.WC_Profile = PManager.GetProfileFromProfileID(ProfileID)
        Me.MakeProfileAMember(Profile, MemberActivityAddTypeID, TransactionConnection, TransactionObject)
    End Sub

    ''' <summary>
    ''' The early exit reads the Member flag of the object passed in, not the database, so the
    ''' caller's copy of the profile decides whether anything runs.
    ''' </summary>
    Public Sub MakeProfileANonMember(ByVal Profile As WelviNo.WC_Profile, ByVal MemberActivityDropTypeID As Integer, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        If Profile.Member = False Then
            Exit Sub
        End If
        Dim ProfileSQL As String = " Update Profile Set Member = 0 Where ProfileID = " + Profile.ProfileId.ToString
        Dim MemberSQL As String = " Delete From Member Where ProfileID = " + Profile.ProfileId.ToString
        Dim MemberInactiveSQL As String = " Update Member Set Inactive = 1 where ProfileID = " + Profile.ProfileId.ToString
        Dim AffiliationCodeDelete As String = " Delete From AffPro Where ProfileID = " + Profile.ProfileId.ToString + " AND AffCode = 'Member'"

        ' The statements run in this order as one batch through ExecuteUpdateCommand, on the
        ' caller's connection and transaction.
        Dim sql As String = ProfileSQL & MemberSQL & MemberInactiveSQL & AffiliationCodeDelete
        Dim data As WC_Data = MyBase.InitializeDataAccessLayer
        data.ExecuteUpdateCommand(sql, TransactionConnection, TransactionObject)

        ' Unlike the add path, a positive type ID that is not flagged DropCode throws instead of
        ' being passed over. The membership SQL has already been sent by then, so undoing it
        ' depends on the caller's transaction.
        If MemberActivityDropTypeID > 0 Then
            'Get the drop code
            Dim MAManager As New WC_MemberActivityTypeManager
            Dim MADropType As WelviNo.WC_MemberActivityType = MAManager.GetMemberActivityType(MemberActivityDropTypeID)
            If MADropType.ActivityTypeID = 0 Then
                Throw New Exception("The memberactivityaddtypeid is not valid.")
            End If
            If MADropType.DropCode = False Then
                Throw New Exception("The memberactivityaddtypeid is not flagged as a drop code.")
            Else
                Dim AManager As New WC_MemberActivityManager
                Dim ADrop As New WelviNo.WC_MemberActivity
                ADrop.ActivityDate = Date.Today
                ADrop.ProfileID = Profile.ProfileId
                ADrop.ActivityType = MADropType.ActivityType
                ADrop.ActivityTypeID = MADropType.ActivityTypeID
                ADrop.DateChanged = Date.Today
                ADrop.DateCreated = Date.Today
                AManager.Insert(ADrop, TransactionConnection, TransactionObject)
            End If

        End If
    End Sub
    ''' <summary>
    ''' Loads the profile, then forwards; the second argument is passed on as the drop type ID.
    ''' </summary>
    Public Sub MakeProfileANonMember(ByVal ProfileID As Integer, ByVal MemberActivityAddTypeID As Integer, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Dim PManager As New WC_ProfileManager
        Dim Profile As WelviNo.WC_Profile = PManager.GetProfileFromProfileID(ProfileID)

        Me.MakeProfileANonMember(Profile, MemberActivityAddTypeID, TransactionConnection, TransactionObject)
    End Sub


    ''' <summary>
    ''' The result comes straight from WC_ProfileManager.GetMembers.
    ''' </summary>
    Public Function GetMembers() As List(Of WelviNo.WC_Profile)
        Dim RetVal As New List(Of WelviNo.WC_Profile)
        Dim ProfManager As New WC_ProfileManager
        Return ProfManager.GetMembers()

    End Function

    ''' <summary>
    ''' Passes 0, 0 and an empty email, so the revenue item, the activity add type and the
    ''' notification address all come from configuration.
    ''' </summary>
    Public Function MakeProfileAMemberAndAcceptPayment(ByVal ProfileID As Integer, ByVal Payment As WelviNo.WC_Payment, ByVal Listing As TeltaTia.WC_Listing) As WelviNo.WC_BooleanWithMessage
        Return Me.MakeProfileAMemberAndAcceptPayment(ProfileID, 0, 0, Payment, Listing, "")
    End Function

    ''' <summary>
    ''' Exceptions do not propagate: any exception is caught and its text placed in the result's
    ''' Message, so callers must check the returned WC_BooleanWithMessage.
    ''' </summary>
    Public Function MakeProfileAMemberAndAcceptPayment(ByVal ProfileID As Integer, ByVal RevenueItemNum As Integer, ByVal MemberActivityAddTypeID As Integer, ByVal Payment As WelviNo.WC_Payment, ByVal Listing As TeltaTia.WC_Listing, ByVal NotificationEmail As String) As WelviNo.WC_BooleanWithMessage
        Dim RetVal As New WelviNo.WC_BooleanWithMessage
        Try
            'Get the settings for new members
            Dim AppURLManager As New WC_SystemURLManager
            Dim CSMana As New WC_ConfigSettingManager
            'Get the revenue item num
            If RevenueItemNum <= 0 Then
                ' Caller values of 0 or less are replaced by MembershipSettings config values; a
                ' config value of 0 then fails the checks below.
                RevenueItemNum = CInt(CSMana.GetConfigSetting(WelviNo.WC_ConfigSetting.SettingGroupEnum.MembershipSettings, "", "", WelviNo.WC_ConfigSetting.MembershipSettings.DefaultNewMemberRevenueItemNum).SettingValue)
            End If
            'Get the payment type id
            If Payment.PaymentTypeID <= 0 Then
                Payment.PaymentTypeID = CInt(CSMana.GetConfigSetting(WelviNo.WC_ConfigSetting.SettingGroupEnum.MembershipSettings, "", "", WelviNo.WC_ConfigSetting.MembershipSettings.DefaultNewMemberPaymentTypeID).SettingValue)
            End If
            'Get the member activity add type id
            If MemberActivityAddTypeID <= 0 Then
                MemberActivityAddTypeID = CInt(CSMana.GetConfigSetting(WelviNo.WC_ConfigSetting.SettingGroupEnum.MembershipSettings, "", "", WelviNo.WC_ConfigSetting.MembershipSettings.DefaultNewMemberMemberActivityAddTypeID).SettingValue)
            End If


            If RevenueItemNum = 0 Then
                Throw New Exception("The MembershipSettings DefaultNewMemberRevenueItemNum value must be set.")
            End If

            ' A PaymentTypeID that is still 0 after the config lookup falls back to the revenue
            ' manager's default online payment type, and the method throws only if that is also 0.
            If Payment.PaymentTypeID = 0 Then
                'Get the default
                Dim RManager As New WC_RevenueManager
                Payment.PaymentTypeID = RManager.GetDefaultOnlinePaymentTypeID
            End If
            If Payment.PaymentTypeID = 0 Then
                Throw New Exception("The MembershipSettings DefaultNewMemberPaymentTypeID value must be set.")
            End If
            Dim NotifyEmail As String = NotificationEmail
            ' A blank address, after Trim, falls back to the PortalNewMemberSendToEmailAddress
            ' setting.
            If NotifyEmail.Trim = "" Then
                NotifyEmail = CSMana.GetConfigSetting(WelviNo.WC_ConfigSetting.SettingGroupEnum.MembershipSettings, "", "", WelviNo.WC_ConfigSetting.MembershipSettings.PortalNewMemberSendToEmailAddress).SettingValue.ToString
            End If

            Dim RManager2 As New WC_RevenueManager
            Dim PManager As New WC_ProfileManager
            Dim Profile As WelviNo.WC_Profile = PManager.GetProfileFromProfileID(ProfileID)
            ' Rejecting a profile that is already a member stops before any invoice or payment is
            ' created.
            If Profile.Member = True Then
                Throw New Exception("Profile is already a member.")
            End If


            Dim Inv As New TeltaTia.WC_Invoice
            Dim LineItem As New TeltaTia.WC_InvoiceLineItem
            Dim PayHeader As New WelviNo.WC_PaymentHeader
            Dim InvPayment As New WelviNo.WC_InvoicePayment
            Dim TaxManager As New WC_TaxManager

            Inv = WC_InvoiceManager.GetNewInvoiceFromProfileID(ProfileID)
            LineItem.ItemNum = RevenueItemNum
            LineItem.Quantity = 1
            LineItem.Descr = Payment.Notes
            ' The line amount is the payment amount with tax for this item taken out; the tax line
            ' items computed from the existing lines are appended next, so tax is carried on
            ' separate lines.
            LineItem.Amount = TaxManager.GetAmountExcludingTax(RevenueItemNum, Payment.Amount)
            Inv.InvoiceLineItems.Add(LineItem)
            Inv.InvoiceLineItems.AddRange(TaxManager.GetTaxLineItemsForLineItems(Inv.InvoiceLineItems))

            Dim data As New WC_Data("")
            data.Connection.Open()
            ' One transaction covers the invoice, the payment, the membership change and the
            ' listing, and MakeProfileAMember and ListManager.Insert receive the same connection
            ' and trans.
            Dim trans As SqlClient.SqlTransaction = data.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)

            RetVal = RManager2.CreateInvoiceAndPayment(Inv, Payment, data.Connection, trans)

            ' RetVal is the result of CreateInvoiceAndPayment and becomes the return value; the
            ' membership and the listing are written only when it reports success.
            If RetVal.Value = True Then
                Dim MemberManager As New WC_MemberManager
                MemberManager.MakeProfileAMember(Profile, MemberActivityAddTypeID, data.Connection, trans)
                Dim ListManager As New WC_ListingManager
                ListManager.Insert(Listing, data.Connection, trans)
                ' The email is sent after Commit, so a failure while sending leaves the membership
                ' saved but still fills RetVal.Message.
                trans.Commit()
                ' Send a notification email about the new member.
                Dim Emailer As New WC_EmailUtilities()
                Dim messageBody As String = "Your organization has a new member!  The following profile is now a member:"

                messageBody += vbNewLine & vbNewLine & Profile.ReportName & ", ProfileID " & Profile.ProfileId.ToString
                messageBody += vbNewLine & vbNewLine & "Please make any additional changes such as member activity, billing records or affiliation codes."

                ' The email goes out only when NotifyEmail is a valid address or a
                ' semicolon-separated list of addresses. NotifyEmail fills the first two arguments
                ' and DefaultSyvaTixEmailAddress the next two.
                If WC_EmailUtilities.IsValidEmailOrSemicolonSeperatedListOfEmails(NotifyEmail) Then
                    Emailer.SendEmail(NotifyEmail, NotifyEmail, WC_EmailUtilities.DefaultSyvaTixEmailAddress, WC_EmailUtilities.DefaultSyvaTixEmailAddress, "Member Application", messageBody, False, "", "", "", "")
                End If
            End If
        Catch ex As Exception
            RetVal.Message = ex.Message
        End Try

        Return RetVal
    End Function

End Class
