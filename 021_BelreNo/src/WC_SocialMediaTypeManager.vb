' Supplies a fixed catalogue of social media types, built in memory on every call rather than read
' from storage. GetSocialMediaTypeList fills one WC_SocialMediaType per network with an ID,
' display name, two icon paths, a home page, a referral code and three audience-specific help
' texts, then returns them in a fixed order. GetSocialMediaTypePickList walks that list to make
' name/value items.
Imports System
Imports System.Data.SqlClient

Imports WelviNo
Imports Newtonsoft.Json


''' <summary>
''' Holds no fields, so each call stands alone and instances carry nothing between calls.
''' </summary>
Public Class WC_SocialMediaTypeManager


#Region " Constructors "
    ''' <summary>
    ''' Takes no arguments and sets nothing; all data comes from the method calls.
    ''' </summary>
    Public Sub New()

    End Sub
#End Region


#Region " Methods "
    ''' <summary>
    ''' Each call creates new objects, so a caller may change the returned items without affecting
    ''' later calls. IDs run from 101 to 117 in declaration order. The returned list holds thirteen
    ''' entries in the order of the Add calls rather than by ID, so lookups should match on
    ''' SocialMediaTypeID, not position.
    ''' </summary>
    Public Function GetSocialMediaTypeList(ActiveRecordsOnly As Boolean) As List(Of WC_SocialMediaType)
        Dim VoList As New List(Of WC_SocialMediaType)
        Dim vo_Facebook As New WC_SocialMediaType
        Dim vo_Twitter As New WC_SocialMediaType
        Dim vo_LinkedIn As New WC_SocialMediaType
        Dim vo_Pinterest As New WC_SocialMediaType
        Dim vo_Blogger As New WC_SocialMediaType
        Dim vo_RSS As New WC_SocialMediaType
        Dim vo_YouTube As New WC_SocialMediaType
        Dim vo_Flickr As New WC_SocialMediaType
        Dim vo_Picasa As New WC_SocialMediaType
        Dim vo_Yelp As New WC_SocialMediaType
        Dim vo_OpenTable As New WC_SocialMediaType
        Dim vo_GooglePlus As New WC_SocialMediaType
        Dim vo_Instagram As New WC_SocialMediaType
        Dim vo_FourSquare As New WC_SocialMediaType
        Dim vo_TripAdvisor As New WC_SocialMediaType
        Dim vo_Houzz As New WC_SocialMediaType
        Dim vo_AngiesList As New WC_SocialMediaType

        ' Every entry follows one pattern: Image1 and Image2 differ only in the 32 or 64 folder,
        ' EntityID is 0 and Active is True.
        vo_Facebook.SocialMediaTypeID = 101
        vo_Facebook.Active = True
        vo_Facebook.Name = "Facebook"
        vo_Facebook.Image1 = "/external/wccontrols/v12/socialmedia/images/32/Facebook.png"
        vo_Facebook.Image2 = "/external/wccontrols/v12/socialmedia/images/64/Facebook.png"
        vo_Facebook.EntityID = 0
        vo_Facebook.Example = "https://www.facebook.com/belbenix"
        vo_Facebook.SocialNetworkHomePage = "http://www.Facebook.com"
        ' ReferralType codes are distinct across all seventeen entries.
        vo_Facebook.ReferralType = "SNFB"
        ' The three help texts address three audiences: UserHelpText speaks of "the Profile's"
        ' page, IndividualHelpText of "your personal" page and OrganizationHelpText of "your
        ' company's" page, with the sample link's last segment changed to match.
        vo_Facebook.UserHelpText = "Enter the link for the Profile's Facebook page. It will look like this: https://www.facebook.com/name or https://www.facebook.com/pages/name/1111111"
        vo_Facebook.IndividualHelpText = "Enter the link for your personal Facebook page. It will look like this: https://www.facebook.com/yourname or https://www.facebook.com/pages/yourname/1111111"
        vo_Facebook.OrganizationHelpText = "Enter the link for your company’s Facebook page. It will look like this: https://www.facebook.com/yourcompany or https://www.facebook.com/pages/yourcompany/1111111"

        ' Twitter's Example uses https while its three help texts show http links, so the two
        ' kinds of sample differ in scheme.
        vo_Twitter.SocialMediaTypeID = 102
        vo_Twitter.Active = True
        vo_Twitter.Name = "Twitter"
        vo_Twitter.Image1 = "/external/wccontrols/v12/socialmedia/images/32/Twitter.png"
        vo_Twitter.Image2 = "/external/wccontrols/v12/socialmedia/images/64/Twitter.png"
        vo_Twitter.EntityID = 0
        vo_Twitter.Example = "https://twitter.com/BelbeNix"
        vo_Twitter.SocialNetworkHomePage = "http://www.Twitter.com"
        vo_Twitter.ReferralType = "SNTW"
        vo_Twitter.UserHelpText = "Enter the link for the Profile’s Twitter page. It will look like this: http://www.twitter.com/name"
        vo_Twitter.IndividualHelpText = "Enter the link for your personal Twitter page. It will look like this: http://www.twitter.com/yourname"
        vo_Twitter.OrganizationHelpText = "Enter the link for your company’s Twitter page. It will look like this: http://www.twitter.com/yourcompany"

        ' From LinkedIn on, Example is empty for every entry, and the help texts carry the only
        ' sample link.
        vo_LinkedIn.SocialMediaTypeID = 103
        vo_LinkedIn.Active = True
        vo_LinkedIn.Name = "LinkedIn"
        vo_LinkedIn.Image1 = "/external/wccontrols/v12/socialmedia/images/32/LinkedIn.png"
        vo_LinkedIn.Image2 = "/external/wccontrols/v12/socialmedia/images/64/LinkedIn.png"
        vo_LinkedIn.EntityID = 0
        vo_LinkedIn.Example = ""
        vo_LinkedIn.SocialNetworkHomePage = "http://www.LinkedIn.com"
        vo_LinkedIn.ReferralType = "SNLI"
        vo_LinkedIn.UserHelpText = "Enter the link for the Profile’s LinkedIn page. It will look like this: http://www.linkedin.com/company/name"
        vo_LinkedIn.IndividualHelpText = "Enter the link for your personal LinkedIn page. It will look like this: http://www.linkedin.com/company/yourname"
        vo_LinkedIn.OrganizationHelpText = "Enter the link for your company’s LinkedIn page. It will look like this: http://www.linkedin.com/company/yourcompany"


        vo_Pinterest.SocialMediaTypeID = 104
        vo_Pinterest.Active = True
        vo_Pinterest.Name = "Pinterest"
        vo_Pinterest.Image1 = "/external/wccontrols/v12/socialmedia/images/32/Pinterest.png"
        vo_Pinterest.Image2 = "/external/wccontrols/v12/socialmedia/images/64/Pinterest.png"
        vo_Pinterest.EntityID = 0
        vo_Pinterest.Example = ""
        vo_Pinterest.SocialNetworkHomePage = "http://www.Pinterest.com"
        vo_Pinterest.ReferralType = "SNPN"
        vo_Pinterest.UserHelpText = "Enter the link for the Profile’s Pinterest page. It will look like this: http://pinterest.com/name"
        vo_Pinterest.IndividualHelpText = "Enter the link for your personal Pinterest page. It will look like this: http://pinterest.com/yourname"
        vo_Pinterest.OrganizationHelpText = "Enter the link for your company’s Pinterest page. It will look like this: http://pinterest.com/yourcompany"


        ' Blogger has empty text in all three help fields, as do RSS, Picasa, Yelp and Open Table,
        ' so anything showing help must cope with empty strings.
        vo_Blogger.SocialMediaTypeID = 105
        vo_Blogger.Active = True
        vo_Blogger.Name = "Blogger"
        vo_Blogger.Image1 = "/external/wccontrols/v12/socialmedia/images/32/Blogger.png"
        vo_Blogger.Image2 = "/external/wccontrols/v12/socialmedia/images/64/Blogger.png"
        vo_Blogger.EntityID = 0
        vo_Blogger.Example = ""
        vo_Blogger.SocialNetworkHomePage = "http://www.Blogspot.com"
        vo_Blogger.ReferralType = "SNBL"
        vo_Blogger.UserHelpText = ""
        vo_Blogger.IndividualHelpText = ""
        vo_Blogger.OrganizationHelpText = ""

        ' RSS is the only entry with no home page, and its ReferralType is three letters without
        ' the SN prefix the other codes share.
        vo_RSS.SocialMediaTypeID = 106
        vo_RSS.Active = True
        vo_RSS.Name = "RSS"
        vo_RSS.Image1 = "/external/wccontrols/v12/socialmedia/images/32/RSS.png"
        vo_RSS.Image2 = "/external/wccontrols/v12/socialmedia/images/64/RSS.png"
        vo_RSS.EntityID = 0
        vo_RSS.Example = ""
        vo_RSS.SocialNetworkHomePage = ""
        vo_RSS.ReferralType = "RSS"
        vo_RSS.UserHelpText = ""
        vo_RSS.IndividualHelpText = ""
        vo_RSS.OrganizationHelpText = ""

        ' YouTube's help texts call the target a channel rather than a page; the wording otherwise
        ' follows the shared three-audience pattern.
        vo_YouTube.SocialMediaTypeID = 107
        vo_YouTube.Active = True
        vo_YouTube.Name = "YouTube"
        vo_YouTube.Image1 = "/external/wccontrols/v12/socialmedia/images/32/YouTube.png"
        vo_YouTube.Image2 = "/external/wccontrols/v12/socialmedia/images/64/YouTube.png"
        vo_YouTube.EntityID = 0
        vo_YouTube.Example = ""
        vo_YouTube.SocialNetworkHomePage = "http://www.YouTube.com"
        vo_YouTube.ReferralType = "SNYT"
        vo_YouTube.UserHelpText = "Enter the link for the Profile’s YouTube channel. It will look like this: http://www.youtube.com/name"
        vo_YouTube.IndividualHelpText = "Enter the link for your personal YouTube channel. It will look like this: http://www.youtube.com/yourname"
        vo_YouTube.OrganizationHelpText = "Enter the link for your company’s YouTube channel. It will look like this: http://www.youtube.com/yourcompany"

        ' Flickr's help texts point at a photostream under /photos/.
        vo_Flickr.SocialMediaTypeID = 108
        vo_Flickr.Active = True
        vo_Flickr.Name = "Flickr"
        vo_Flickr.Image1 = "/external/wccontrols/v12/socialmedia/images/32/Flickr.png"
        vo_Flickr.Image2 = "/external/wccontrols/v12/socialmedia/images/64/Flickr.png"
        vo_Flickr.EntityID = 0
        vo_Flickr.Example = ""
        ' Home page casing varies between entries (FlickR, Blogspot for Blogger), and only
        ' TripAdvisor, Houzz and Angie's List end in a slash, so these strings need normalising
        ' before they are compared or joined with paths.
        vo_Flickr.SocialNetworkHomePage = "http://www.FlickR.com"
        vo_Flickr.ReferralType = "SNFL"
        vo_Flickr.UserHelpText = "Enter the link for the Profile’s Flickr photostream. It will look like this:  http://www.flickr.com/photos/name"
        vo_Flickr.IndividualHelpText = "Enter the link for your personal Flickr photostream. It will look like this:  http://www.flickr.com/photos/yourname"
        vo_Flickr.OrganizationHelpText = "Enter the link for your company’s Flickr photostream. It will look like this:  http://www.flickr.com/photos/yourcompany"

        vo_Picasa.SocialMediaTypeID = 109
        vo_Picasa.Active = True
        vo_Picasa.Name = "Picasa"
        vo_Picasa.Image1 = "/external/wccontrols/v12/socialmedia/images/32/Picasa.png"
        vo_Picasa.Image2 = "/external/wccontrols/v12/socialmedia/images/64/Picasa.png"
        vo_Picasa.EntityID = 0
        vo_Picasa.Example = ""
        vo_Picasa.SocialNetworkHomePage = "http://www.Picasa.com"
        vo_Picasa.ReferralType = "SNPC"
        vo_Picasa.UserHelpText = ""
        vo_Picasa.IndividualHelpText = ""
        vo_Picasa.OrganizationHelpText = ""

        vo_Yelp.SocialMediaTypeID = 110
        vo_Yelp.Active = True
        vo_Yelp.Name = "Yelp"
        vo_Yelp.Image1 = "/external/wccontrols/v12/socialmedia/images/32/Yelp.png"
        vo_Yelp.Image2 = "/external/wccontrols/v12/socialmedia/images/64/Yelp.png"
        vo_Yelp.EntityID = 0
        vo_Yelp.Example = ""
        vo_Yelp.SocialNetworkHomePage = "http://www.Yelp.com"
        vo_Yelp.ReferralType = "SNYP"
        vo_Yelp.UserHelpText = ""
        vo_Yelp.IndividualHelpText = ""
        vo_Yelp.OrganizationHelpText = ""


        vo_OpenTable.SocialMediaTypeID = 111
        vo_OpenTable.Active = True
        ' The display name has a space while the icon files use OpenTable, so icon paths cannot be
        ' rebuilt from Name.
        vo_OpenTable.Name = "Open Table"
        vo_OpenTable.Image1 = "/external/wccontrols/v12/socialmedia/images/32/OpenTable.png"
        vo_OpenTable.Image2 = "/external/wccontrols/v12/socialmedia/images/64/OpenTable.png"
        vo_OpenTable.EntityID = 0
        vo_OpenTable.Example = ""
        vo_OpenTable.SocialNetworkHomePage = "http://www.OpenTable.com"
        vo_OpenTable.ReferralType = "SNOT"
        vo_OpenTable.UserHelpText = ""
        vo_OpenTable.IndividualHelpText = ""
        vo_OpenTable.OrganizationHelpText = ""

        ' Google+ accepts two link shapes, a +name form and a numeric form, and all three help
        ' texts show both.
        vo_GooglePlus.SocialMediaTypeID = 112
        vo_GooglePlus.Active = True
        vo_GooglePlus.Name = "Google+"
        ' Google+ icons use the GooglePlusColor file name rather than the display name.
        vo_GooglePlus.Image1 = "/external/wccontrols/v12/socialmedia/images/32/GooglePlusColor.png"
        vo_GooglePlus.Image2 = "/external/wccontrols/v12/socialmedia/images/64/GooglePlusColor.png"
        vo_GooglePlus.EntityID = 0
        vo_GooglePlus.Example = ""
        vo_GooglePlus.SocialNetworkHomePage = "http://plus.Google.com"
        vo_GooglePlus.ReferralType = "SNGP"
        vo_GooglePlus.UserHelpText = "Enter the link for the Profile’s Google+ page. It will look like this: https://plus.google.com/+name or https://plus.google.com/11111111111"
        vo_GooglePlus.IndividualHelpText = "Enter the link for your personal Google+ page. It will look like this: https://plus.google.com/+yourname or https://plus.google.com/11111111111"
        vo_GooglePlus.OrganizationHelpText = "Enter the link for your company’s Google+ page. It will look like this: https://plus.google.com/+yourcompany or https://plus.google.com/11111111111"


        vo_Instagram.SocialMediaTypeID = 113
        vo_Instagram.Active = True
        vo_Instagram.Name = "Instagram"
        vo_Instagram.Image1 = "/external/wccontrols/v12/socialmedia/images/32/Instagram.png"
        vo_Instagram.Image2 = "/external/wccontrols/v12/socialmedia/images/64/Instagram.png"
        vo_Instagram.EntityID = 0
        vo_Instagram.Example = ""
        vo_Instagram.SocialNetworkHomePage = "http://www.Instagram.com"
        vo_Instagram.ReferralType = "SNIG"
        vo_Instagram.UserHelpText = "Enter the link for the Profile’s Instagram page. It will look like this:  http://instagram.com/name"
        vo_Instagram.IndividualHelpText = "Enter the link for your personal Instagram page. It will look like this:  http://instagram.com/yourname"
        vo_Instagram.OrganizationHelpText = "Enter the link for your company’s Instagram page. It will look like this:  http://instagram.com/yourcompany"

        ' Foursquare's sample links add a /v/ segment and a trailing identifier after the name.
        vo_FourSquare.SocialMediaTypeID = 114
        vo_FourSquare.Active = True
        vo_FourSquare.Name = "FourSquare"
        vo_FourSquare.Image1 = "/external/wccontrols/v12/socialmedia/images/32/FourSquare.png"
        vo_FourSquare.Image2 = "/external/wccontrols/v12/socialmedia/images/64/FourSquare.png"
        vo_FourSquare.EntityID = 0
        vo_FourSquare.Example = ""
        vo_FourSquare.SocialNetworkHomePage = "http://www.FourSquare.com"
        vo_FourSquare.ReferralType = "SNFS"
        vo_FourSquare.UserHelpText = "Enter the link for the Profile’s Foursquare page. It will look like this:  https://foursquare.com/v/name/a11111b11111c11111d"
        vo_FourSquare.IndividualHelpText = "Enter the link for your personal Foursquare page. It will look like this:  https://foursquare.com/v/yourname/a11111b11111c11111d"
        vo_FourSquare.OrganizationHelpText = "Enter the link for your company’s Foursquare page. It will look like this:  https://foursquare.com/v/yourcompany/a11111b11111c11111d"

        ' TripAdvisor's sample links put the name at the end of one hyphenated path segment rather
        ' than in a segment of its own.
        vo_TripAdvisor.SocialMediaTypeID = 115
        vo_TripAdvisor.Active = True
        vo_TripAdvisor.Name = "TripAdvisor"
        vo_TripAdvisor.Image1 = "/external/wccontrols/v12/socialmedia/images/32/TripAdvisor.png"
        vo_TripAdvisor.Image2 = "/external/wccontrols/v12/socialmedia/images/64/TripAdvisor.png"
        vo_TripAdvisor.EntityID = 0
        vo_TripAdvisor.Example = ""
        vo_TripAdvisor.SocialNetworkHomePage = "https://www.tripadvisor.com/"
        vo_TripAdvisor.ReferralType = "SNTA"
        vo_TripAdvisor.UserHelpText = "Enter the link for the Profile’s TripAdvisor page. It will look like this:  https://www.tripadvisor.com/Attraction_Review-g11111-d11111-name"
        vo_TripAdvisor.IndividualHelpText = "Enter the link for your personal TripAdvisor page. It will look like this:  https://www.tripadvisor.com/Attraction_Review-g11111-d11111-yourname"
        vo_TripAdvisor.OrganizationHelpText = "Enter the link for your company’s TripAdvisor page. It will look like this:  https://www.tripadvisor.com/Attraction_Review-g11111-d11111-yourcompany"

        ' Houzz's sample links repeat the name twice under /pro/.
        vo_Houzz.SocialMediaTypeID = 116
        vo_Houzz.Active = True
        vo_Houzz.Name = "Houzz"
        vo_Houzz.Image1 = "/external/wccontrols/v12/socialmedia/images/32/Houzz.png"
        vo_Houzz.Image2 = "/external/wccontrols/v12/socialmedia/images/64/Houzz.png"
        vo_Houzz.EntityID = 0
        vo_Houzz.Example = ""
        vo_Houzz.SocialNetworkHomePage = "http://www.houzz.com/"
        vo_Houzz.ReferralType = "SNHO"
        vo_Houzz.UserHelpText = "Enter the link for the Profile’s Houzz page. It will look like this:  http://www.houzz.com/pro/name/name"
        vo_Houzz.IndividualHelpText = "Enter the link for your personal Houzz page. It will look like this:  http://www.houzz.com/pro/yourname/yourname"
        vo_Houzz.OrganizationHelpText = "Enter the link for your company’s Houzz page. It will look like this:  http://www.houzz.com/pro/yourcompany/yourcompany"

        ' Angie's List sample links carry country, state and city segments before the name.
        vo_AngiesList.SocialMediaTypeID = 117
        vo_AngiesList.Active = True
        ' The name contains an apostrophe, which the pick list copies verbatim into both Name and
        ' Value.
        vo_AngiesList.Name = "Angie's List"
        vo_AngiesList.Image1 = "/external/wccontrols/v12/socialmedia/images/32/AngiesList.png"
        vo_AngiesList.Image2 = "/external/wccontrols/v12/socialmedia/images/64/AngiesList.png"
        vo_AngiesList.EntityID = 0
        vo_AngiesList.Example = ""
        vo_AngiesList.SocialNetworkHomePage = "https://www.angieslist.com/"
        vo_AngiesList.ReferralType = "SNAL"
        vo_AngiesList.UserHelpText = "Enter the link for the Profile’s Angie's List page. It will look like this:  https://www.angieslist.com/companylist/us/state/city/name"
        vo_AngiesList.IndividualHelpText = "Enter the link for your personal Angie's List page. It will look like this:  https://www.angieslist.com/companylist/us/state/city/yourname"
        vo_AngiesList.OrganizationHelpText = "Enter the link for your company’s Angie's List page. It will look like this:  https://www.angieslist.com/companylist/us/state/city/yourcompany"

        ' The Add order fixes the list order, Facebook first and Angie's List last; reordering
        ' these lines changes what every consumer sees.
        VoList.Add(vo_Facebook)
        VoList.Add(vo_Twitter)
        VoList.Add(vo_LinkedIn)
        VoList.Add(vo_Pinterest)
        VoList.Add(vo_YouTube)
        VoList.Add(vo_Flickr)
        VoList.Add(vo_Yelp)
        VoList.Add(vo_OpenTable)
        VoList.Add(vo_Instagram)
        VoList.Add(vo_FourSquare)
        VoList.Add(vo_TripAdvisor)
        VoList.Add(vo_Houzz)
        VoList.Add(vo_AngiesList)
        ' The returned list is new on each call and belongs to the caller.
        Return VoList

    End Function

    ''' <summary>
    ''' Reads the type list and maps each entry to a WC_NameValue.
    ''' </summary>
    Public Function GetSocialMediaTypePickList(ActiveRecordsOnly As Boolean) As List(Of WC_NameValue)
        Dim VoList As New List(Of WC_NameValue)
        ' Each call rebuilds the whole catalogue first, so the items always reflect the current
        ' contents of GetSocialMediaTypeList.
        For Each SocialMediaType As WC_SocialMediaType In GetSocialMediaTypeList(True)
            Dim ListItem As New WC_NameValue
            With SocialMediaType
                ' Name and Value both take the display name, so a selected value maps back to a
                ' type by Name, not by SocialMediaTypeID, and renaming a type changes the value a
                ' selection carries.
                ListItem.Name = .Name
                ListItem.Value = .Name
            End With
        Next
        Return VoList
    End Function
#End Region


End Class
