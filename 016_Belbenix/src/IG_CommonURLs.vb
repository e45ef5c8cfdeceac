' Builds the site's navigation URLs for the directory, category, events, calendar, coupon and
' portal pages. Each Get method asks the application instance whether URLManagement is on. When it
' is, the method picks a short path; when it is not, it picks the full .aspx path under
' /callanix/external/wcpages. The chosen path then goes to GetFullOrRelativePathURL, which adds
' Domain only when ReturnFullPathURL is True, so callers set ReturnFullPathURL before calling the
' Get methods to get absolute links. Domain starts as the application's WebRoot, and the
' constructor also switches the current thread's culture to en-US.
Imports System.Globalization
Imports System.Threading

Public Class IG_CommonURLs
    ''' <summary>
    ''' False by default, so every Get method returns a site-relative path until a caller sets
    ''' ReturnFullPathURL to True.
    ''' </summary>
    Private mbol_ReturnFullPathURL As Boolean = False
    Private mstr_Domain As String = ""

    Public Property ReturnFullPathURL() As Boolean
        Get
            Return Me.mbol_ReturnFullPathURL
        End Get
        Set(ByVal Value As Boolean)
            Me.mbol_ReturnFullPathURL = Value
        End Set
    End Property

    ''' <summary>
    ''' Domain can be reassigned after construction to build links against another root;
    ''' GetFullOrRelativePathURL reads it on every call, so the change applies to the next URL
    ''' built.
    ''' </summary>
    Public Property Domain() As String
        Get
            Return Me.mstr_Domain
        End Get
        Set(ByVal Value As String)
            Me.mstr_Domain = Value
        End Set
    End Property

    Public Sub New()
        Try
            ' This changes the culture for the whole current thread, not only for this object, so
            ' later formatting and the ToLower calls below use en-US rules on that thread.
            Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US")
            Dim app = BelreNo.WC_ApplicationManager.ApplicationInstance
            mstr_Domain = app.WebRoot

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Domain and RelativeURL are joined by plain concatenation with no separator added. Every
    ''' relative path here starts with a slash, so a Domain without a trailing slash gets exactly
    ''' one, while a Domain ending in a slash gives a doubled slash.
    ''' </summary>
    Public Function GetFullOrRelativePathURL(ByVal RelativeURL As String) As String
        If mbol_ReturnFullPathURL Then
            Return mstr_Domain + RelativeURL
        Else
            Return RelativeURL
        End If
    End Function

    Public Function GetDirectoryStartPage() As String
        Dim ReturnValue As String = ""
        Try
            ' The flag is read from the application instance on every call rather than cached, so
            ' a change there takes effect on the next URL built.
            If BelreNo.WC_ApplicationManager.ApplicationInstance.URLManagement Then
                ReturnValue = GetFullOrRelativePathURL("/search")
            Else
                ReturnValue = GetFullOrRelativePathURL("/callanix/external/wcpages/wcdirectory/directorystartpage.aspx")
            End If
        Catch ex As Exception
            Throw ex
        End Try
        Return ReturnValue
    End Function

    Public Function GetCategoryListingStartPage(ByVal Category As String) As String
        Dim ReturnValue As String = ""
        Try
            If BelreNo.WC_ApplicationManager.ApplicationInstance.URLManagement Then
                ' Category is trimmed and lower-cased with the current culture, so " Dining "
                ' gives /dining here. A Nothing Category makes Trim throw, and that exception is
                ' rethrown to the caller.
                ReturnValue = GetFullOrRelativePathURL("/" + Category.Trim().ToLower())
            Else
                ' Without URL management, the same normalized value fills categoryID, title and
                ' adkeyword, so " Dining " gives
                ' directory.aspx?categoryID=dining&title=dining&adkeyword=dining. The value goes
                ' into the query string without URL encoding.
                ReturnValue = GetFullOrRelativePathURL("/callanix/external/wcpages/wcdirectory/directory.aspx?categoryID=" + Category.Trim().ToLower() + "&title=" + Category.Trim().ToLower() + "&adkeyword=" + Category.Trim().ToLower())
            End If
        Catch ex As Exception
            Throw ex
        End Try
        Return ReturnValue
    End Function
    Public Function GetSubCategoryListingStartPage(ByVal SubCategory As String) As String
        Dim ReturnValue As String = ""
        Try
            If BelreNo.WC_ApplicationManager.ApplicationInstance.URLManagement Then
                ' Short subcategory URLs use the same /name form as categories, so a category and
                ' a subcategory with the same name map to the same path.
                ReturnValue = GetFullOrRelativePathURL("/" + SubCategory.Trim().ToLower())
            Else
                ' Same shape as the category form, but keyed by subcategoryID instead of
                ' categoryID.
                ReturnValue = GetFullOrRelativePathURL("/callanix/external/wcpages/wcdirectory/directory.aspx?subcategoryID=" + SubCategory.Trim().ToLower() + "&title=" + SubCategory.Trim().ToLower() + "&adkeyword=" + SubCategory.Trim().ToLower())
            End If
        Catch ex As Exception
            Throw ex
        End Try
        Return ReturnValue
    End Function

    Public Function GetEventsStartPage() As String
        Dim ReturnValue As String = ""
        Try
            If BelreNo.WC_ApplicationManager.ApplicationInstance.URLManagement Then
                ' Events has its own short path, while the three calendar methods below keep an
                ' .aspx page even under URL management.
                ReturnValue = GetFullOrRelativePathURL("/events")
            Else
                ReturnValue = GetFullOrRelativePathURL("/callanix/external/wcpages/wcevents/eventsstartpage.aspx")
            End If
        Catch ex As Exception
            Throw ex
        End Try
        Return ReturnValue
    End Function

    Public Function GetCommunityCalendarStartPage() As String
        Dim ReturnValue As String = ""
        Try
            If BelreNo.WC_ApplicationManager.ApplicationInstance.URLManagement Then
                ' With URL management, the calendar pages still point at eventsstartpage.aspx
                ' under /events. The three calendar methods differ only in the ce, in or mo query
                ' flag.
                ReturnValue = GetFullOrRelativePathURL("/events/eventsstartpage.aspx?ce=true")
            Else
                ReturnValue = GetFullOrRelativePathURL("/callanix/external/wcpages/wcevents/eventsstartpage.aspx?ce=true")
            End If
        Catch ex As Exception
            Throw ex
        End Try
        Return ReturnValue
    End Function

    Public Function GetInternalCalendarStartPage() As String
        Dim ReturnValue As String = ""
        Try
            If BelreNo.WC_ApplicationManager.ApplicationInstance.URLManagement Then
                ReturnValue = GetFullOrRelativePathURL("/events/eventsstartpage.aspx?in=true")
            Else
                ReturnValue = GetFullOrRelativePathURL("/callanix/external/wcpages/wcevents/eventsstartpage.aspx?in=true")
            End If
        Catch ex As Exception
            Throw ex
        End Try
        Return ReturnValue
    End Function

    Public Function GetMembersOnlyCalendarStartPage() As String
        Dim ReturnValue As String = ""
        Try
            If BelreNo.WC_ApplicationManager.ApplicationInstance.URLManagement Then
                ReturnValue = GetFullOrRelativePathURL("/events/eventsstartpage.aspx?mo=true")
            Else
                ReturnValue = GetFullOrRelativePathURL("/callanix/external/wcpages/wcevents/eventsstartpage.aspx?mo=true")
            End If
        Catch ex As Exception
            Throw ex
        End Try
        Return ReturnValue
    End Function

    Public Function GetCouponListPage() As String
        Dim ReturnValue As String = ""
        Try
            If BelreNo.WC_ApplicationManager.ApplicationInstance.URLManagement Then
                ReturnValue = GetFullOrRelativePathURL("/coupons")
            Else
                ReturnValue = GetFullOrRelativePathURL("/callanix/external/wcpages/wccoupons/couponlist.aspx")
            End If
        Catch ex As Exception
            Throw ex
        End Try
        Return ReturnValue
    End Function

    Public Function GetPortalStartPage() As String
        Dim ReturnValue As String = ""
        Try
            If BelreNo.WC_ApplicationManager.ApplicationInstance.URLManagement Then
                ' Same pattern as the other start pages: /portal when URL management is on,
                ' otherwise the portal .aspx page.
                ReturnValue = GetFullOrRelativePathURL("/portal")
            Else
                ReturnValue = GetFullOrRelativePathURL("/callanix/external/wcpages/wcportal/portalstartpage.aspx")
            End If
        Catch ex As Exception
            Throw ex
        End Try
        Return ReturnValue
    End Function

End Class
