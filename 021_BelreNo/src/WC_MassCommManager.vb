' Builds the list of merge tokens offered for mass emails, each pairing a display name with the
' bracketed token text. A new list is built on every call. It holds 32 entries always, one more
' when the product license reports HasBelbenixLocal, and four more for an apartment association,
' for at most 37. Entries appear in the order they are added, with the conditional ones placed
' where their checks sit.
Option Strict On
Option Explicit On

Imports WelviNo

Public Class WC_MassCommManager


    ''' <summary>
    ''' Returns a fresh list each time, so callers can reorder or trim it without affecting later
    ''' calls.
    ''' </summary>
    Public Function GetEmailSpecialFields() As List(Of WC_NameValue)
        Dim sfList As New List(Of WC_NameValue)


        sfList.Add(New WC_NameValue("Report Name", "[[REPORTNAME]]"))
        sfList.Add(New WC_NameValue("First Name", "[[FIRSTNAME]]"))
        sfList.Add(New WC_NameValue("Last Name", "[[LASTNAME]]"))
        sfList.Add(New WC_NameValue("Address 1", "[[ADDRESS1]]"))
        sfList.Add(New WC_NameValue("Address 2", "[[ADDRESS2]]"))
        sfList.Add(New WC_NameValue("City", "[[CITY]]"))
        sfList.Add(New WC_NameValue("State/Prov", "[[STATE]]"))
        sfList.Add(New WC_NameValue("Zip/Postal Code", "[[ZIP]]"))
        sfList.Add(New WC_NameValue("Email", "[[EMAIL]]"))
        sfList.Add(New WC_NameValue("Home Phone", "[[HOMEPHONE]]"))
        sfList.Add(New WC_NameValue("Work Phone", "[[WORKPHONE]]"))
        sfList.Add(New WC_NameValue("Fax", "[[FAX]]"))
        sfList.Add(New WC_NameValue("Website", "[[WEBSITE]]"))
        sfList.Add(New WC_NameValue("Today's Short Date", "[[TODAYSHORTDATE]]"))
        sfList.Add(New WC_NameValue("Today's Long Date", "[[TODAYLONGDATE]]"))
        sfList.Add(New WC_NameValue("Today's Day Name", "[[TODAYDAYNAME]]"))
        sfList.Add(New WC_NameValue("Open Invoices Link", "[[OPENINVOICESLINK]]"))
        sfList.Add(New WC_NameValue("Portal Login Credentials Link", "[[PORTALLOGINLINK]]"))
        sfList.Add(New WC_NameValue("Unsubscribe List", "[[UNSUBSCRIBELINK]]"))
        sfList.Add(New WC_NameValue("Business Connect Request List", "[[BUSINESSCONNECTREQUESTLINK]]"))
        sfList.Add(New WC_NameValue("Update Profile Link", "[[PROFILEUPDATELINK]]"))
        sfList.Add(New WC_NameValue("Update Affiliations Link", "[[AFFILIATIONUPDATELINK]]"))
        ' Parameterised tokens carry their arguments inside the brackets and end with ~ before the
        ' closing brackets, as here with SURVEYID=0.
        sfList.Add(New WC_NameValue("Survey Link", "[[SURVEYLINK_SURVEYID=0~]]"))
        ' This is the only entry whose text depends on the time of the call. STARTDATE is 30 days
        ' before today and ENDDATE is today, both in the current culture's short date format, so a
        ' call on day D yields a 30-day window ending at D.
        sfList.Add(New WC_NameValue("Referral Report Link", "[[REFERRALREPORTLINK_STARTDATE=" & Date.Today.AddDays(-30).ToShortDateString & "_ENDDATE=" & Date.Today.ToShortDateString & "~]]"))
        sfList.Add(New WC_NameValue("Encrypted ProfileID", "[[ENCRYPTEDPROFILEID]]"))
        ' A new WC_ProductLicenseManager is created on every call just for the one check below.
        Dim licenseManager As New WC_ProductLicenseManager
        ' Offered only when the license reports HasBelbenixLocal.
        If licenseManager.HasBelbenixLocal Then sfList.Add(New WC_NameValue("Update Social Media Link", "[[SOCIALMEDIAUPDATELINK]]"))
        sfList.Add(New WC_NameValue("External ID", "[[EXTERNALID]]"))

        'custom fields
        sfList.Add(New WC_NameValue("Custom Field ID", "[[CUSTOMFIELD_ID=0]]"))


        'We need to pull all the custom system fields like Dues etc
        sfList.Add(New WC_NameValue("Dues Month", "[[DUESMONTH]]"))
        sfList.Add(New WC_NameValue("Dues Amount", "[[DUESAMOUNT]]"))
        sfList.Add(New WC_NameValue("Membership Level", "[[MEMBERSHIPLEVEL]]"))
        sfList.Add(New WC_NameValue("Mailing Address", "[[MAILINGADDRESS]]"))
        sfList.Add(New WC_NameValue("Billing Address", "[[BILLINGADDRESS]]"))
        ' The four apartment-only fields are appended last, after Billing Address, and only when
        ' the shared IsApartmentAssociation check is true.
        If WC_AssociationInfoManager.IsApartmentAssociation = True Then
            sfList.Add(New WC_NameValue("Number of Units", "[[NUMBEROFUNITS]]"))
            sfList.Add(New WC_NameValue("Profile Type", "[[PROFILETYPE]]"))
            sfList.Add(New WC_NameValue("Management Company", "[[MANAGEMENTCOMPANY]]"))
            sfList.Add(New WC_NameValue("Owner", "[[OWNER]]"))
        End If

        Return sfList
    End Function

End Class
