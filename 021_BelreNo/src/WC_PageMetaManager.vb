Imports WelviNo
Imports Microsoft.VisualBasic
Imports System.Web.UI

''' <summary>
''' Writes the title, meta tags and canonical links into a page's head. Every method does nothing
''' when Page.Header is Nothing.
''' </summary>
Public Class WC_PageMetaManager

    Private mbol_EnableAssociationInfoDynamicFields As Boolean = True
    ''' <summary>
    ''' Only SetTitle reads this flag; meta contents are not encoded here.
    ''' </summary>
    Private mbol_HTMLEncode As Boolean = True
    Public Property EnableAssociationInfoDynamicFields() As Boolean
        Get
            Return mbol_EnableAssociationInfoDynamicFields
        End Get
        Set(ByVal value As Boolean)
            mbol_EnableAssociationInfoDynamicFields = value
        End Set
    End Property
    ''' <summary>
    ''' Determines if html encoding should be ran on the meta values when output to the web page header
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property HTMLEncode() As Boolean
        Get
            Return mbol_HTMLEncode
        End Get
        Set(ByVal value As Boolean)
            mbol_HTMLEncode = value
        End Set
    End Property

#Region "Set Title"


    Public Sub SetTitle(ByVal Title As String, ByVal Page As Page)
        ' Errors are swallowed, and the title is left as it was.
        Try
            If Not Page.Header Is Nothing Then
                If Me.mbol_HTMLEncode Then
                    Page.Header.Title = Web.HttpUtility.HtmlEncode(Title)
                Else
                    Page.Header.Title = Title
                End If

            End If
        Catch ex As Exception
            'Do nothing for now, not sure what types of errors that may occur during 
        End Try
    End Sub

    Public Sub SetTitle(ByVal MetaObject As WelviNo.WC_PageMeta, ByVal Page As Page)
        Try
            If Not Page.Header Is Nothing Then
                If Me.mbol_HTMLEncode Then
                    Page.Header.Title = Web.HttpUtility.HtmlEncode(MetaObject.Title)
                Else
                    Page.Header.Title = MetaObject.Title
                End If

            End If
        Catch ex As Exception
            'Do nothing for now, not sure what types of errors that may occur during 
        End Try
    End Sub
#End Region

#Region "Add Meta Tags (Key Word & Description)"

    ''' <summary>
    ''' Merges comma-separated items into every meta tag with the same name, ignoring case. Items
    ''' already present, compared case-insensitively after trimming, are skipped. For example,
    ''' "cafe, bakery" plus "Bakery, deli" gives the items cafe, bakery, deli.
    ''' </summary>
    Public Sub AddMetaTagContent(ByVal TagName As String, ByVal Content As String, ByVal Page As Page)
        Try

            If Not Page.Header Is Nothing Then
                Dim bol_NameLiteralControlMetaTag As Boolean = False
                Dim str_Content As String = Content
                ' Dynamic fields are replaced before merging, so duplicates are compared on the
                ' substituted text.
                If Me.EnableAssociationInfoDynamicFields Then
                    'Replace dynamic fields as per the current association
                    str_Content = WC_DynamicText.GetDynamicText(str_Content, "AssociationInfo", "")
                End If
                For Each ctl As Control In Page.Header.Controls
                    'First, update the current description tags content (if aleady has desctription tag) with the this pages description
                    If TypeOf (ctl) Is System.Web.UI.HtmlControls.HtmlMeta AndAlso CType(ctl, System.Web.UI.HtmlControls.HtmlMeta).Name.ToUpper.Trim = TagName.ToUpper.Trim Then
                        bol_NameLiteralControlMetaTag = True
                        'Parse this metas content into a arraylist, and add this pages keywords to the arraylist
                        Dim ary_MetaTagContent As ArrayList = WC_ArrayListHelper.ConvertCommaSeperatedStringToArrayList(CType(ctl, System.Web.UI.HtmlControls.HtmlMeta).Content.Trim, False)
                        Dim ary_PageContent As ArrayList = WC_ArrayListHelper.ConvertCommaSeperatedStringToArrayList(str_Content.Trim, False)

                        For Each str_PageContentItem As String In ary_PageContent
                            Dim bol_ItemAlreadyExistsInMetaContentArray As Boolean = False
                            For Each str_MetaTagContentItem As String In ary_MetaTagContent
                                If str_PageContentItem.ToLower.Trim = str_MetaTagContentItem.ToLower.Trim Then
                                    bol_ItemAlreadyExistsInMetaContentArray = True
                                    Exit For
                                End If
                            Next

                            If Not bol_ItemAlreadyExistsInMetaContentArray Then
                                'Add this item on to the meta tag contents arraylist
                                ary_MetaTagContent.Add(str_PageContentItem)
                            End If
                        Next
                        'Now convert the meta content data arraylist  into a comma seperated string and assign it to this tags content
                        Dim str_MetaContent As String = ""
                        str_MetaContent = WC_ArrayListHelper.ConvertArraylistToCommaSeperatedString(ary_MetaTagContent, False)

                        'Now Change the content of the current meta description tag in the html header
                        CType(ctl, System.Web.UI.HtmlControls.HtmlMeta).Content = str_MetaContent
                    End If
                Next

                If Not bol_NameLiteralControlMetaTag Then
                    'No meta descriptioon tag currently exists, so write a literal control containing the meta description tag for this page.
                    Dim htmlMeta As New System.Web.UI.HtmlControls.HtmlMeta
                    htmlMeta.Name = TagName.Trim
                    htmlMeta.Content = str_Content.Trim
                    ' Inserts after the first head control. If the head has no controls, AddAt(1)
                    ' fails and the catch drops the tag without notice.
                    Page.Header.Controls.AddAt(1, htmlMeta)
                End If

            End If
        Catch ex As Exception
        End Try

    End Sub
    Public Sub AddKeyword(ByVal MetaObject As WelviNo.WC_PageMeta, ByVal Page As Page)
        Me.AddMetaTagContent("keywords", MetaObject.Keywords.Trim, Page)
    End Sub

    Public Sub AddDescription(ByVal MetaObject As WelviNo.WC_PageMeta, ByVal Page As Page)
        Me.AddMetaTagContent("description", MetaObject.Description.Trim, Page)
    End Sub
#End Region

#Region "Add Canonical links"
    ''' <summary>
    ''' Adds one link element per non-blank entry, appended at the end of the head.
    ''' </summary>
    Public Sub AddCanonicalLink(ByVal MetaObject As WelviNo.WC_PageMeta, ByVal Page As Page)
        If Not Page.Header Is Nothing Then
            'First, get the website URL
            Dim str_WebsiteURL As String = WC_ApplicationManager.ApplicationInstance.WebRoot

            For Each wcCanonicalLink As WC_CanonicalLink In MetaObject.CanonicalLinks
                Dim str_Link As String = wcCanonicalLink.Link

                If str_Link.Trim <> "" Then
                    'ensure that the canonical link is properly cased (proper case)
                    str_Link = StrConv(str_Link, VbStrConv.ProperCase)

                    'Make sure that the canonical link starts with a backspace
                    If Not str_Link.StartsWith("/") Then str_Link = "/" & str_Link


                    'Now build the canonical link tag (see link below for syntax)
                    'http://googlewebmastercentral.blogspot.com/2009/02/specify-your-canonical.html
                    Dim quot As String = Chr(34)
                    ' WebRoot is joined directly to a link that starts with "/", so a WebRoot
                    ' ending in "/" gives "//".
                    Dim str_CanonicalLinkTag As String = "<link rel=" & quot & "canonical" & quot & " href=" & quot & str_WebsiteURL & str_Link & quot & "/>"

                    'Add this tag to the page header
                    Page.Header.Controls.Add(New LiteralControl(str_CanonicalLinkTag))
                End If

            Next

        End If
    End Sub

    ''' <summary>
    ''' Returns a relative path without a leading slash; AddCanonicalLink adds one.
    ''' </summary>
    Public Function GetListingCanonicalLink(ByVal Listing As WC_Listing) As String
        Return WC_WebUtilities.GetURLSafeStringWithSpaceCharacterReplacement(Listing.ListingCategory_Category) & "/" & WC_WebUtilities.GetURLSafeStringWithSpaceCharacterReplacement(Listing.ProperDisplayName)

    End Function



#End Region

End Class
