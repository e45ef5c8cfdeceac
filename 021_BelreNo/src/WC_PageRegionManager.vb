''' <summary>
''' Builds a fixed catalogue of page regions by walking the region-name enum and giving each
''' recognised value a display name and a numeric ID from 1 to 11: headers, then content, subcontent
''' and footers. Enum values not listed in the Select are left out. The default region is phContent1
''' for every module type except the seven excluded ones, which get the enum's default value; the
''' page type does not change the result. GetPageRegionName rebuilds the catalogue on each call and
''' searches it by ID, returning the enum's default value when no region has that ID.
''' </summary>
Public Class WC_PageRegionManager
    Public Function GetPageRegions() As List(Of WelviNo.WC_PageRegion)
        Dim PageRegions As New List(Of WelviNo.WC_PageRegion)

        For Each CurrentPageRegionNameEnumValue As WelviNo.WC_PageRegion.WC_PageRegionName In System.Enum.GetValues(GetType(WelviNo.WC_PageRegion.WC_PageRegionName))
            Dim objPageRegion As New WelviNo.WC_PageRegion

            Select Case CurrentPageRegionNameEnumValue
                Case WelviNo.WC_PageRegion.WC_PageRegionName.phHeader1
                    objPageRegion.PageRegionName = WelviNo.WC_PageRegion.WC_PageRegionName.phHeader1
                    objPageRegion.PageRegionType = WelviNo.WC_PageRegion.WC_PageRegionName.phHeader1
                    objPageRegion.PageRegionDisplayName = "Header 1"
                    objPageRegion.PageRegionID = 1
                    PageRegions.Add(objPageRegion)
                Case WelviNo.WC_PageRegion.WC_PageRegionName.phHeader2
                    objPageRegion.PageRegionName = WelviNo.WC_PageRegion.WC_PageRegionName.phHeader2
                    objPageRegion.PageRegionType = WelviNo.WC_PageRegion.WC_PageRegionName.phHeader2
                    objPageRegion.PageRegionDisplayName = "Header 2"
                    objPageRegion.PageRegionID = 2
                    PageRegions.Add(objPageRegion)

                Case WelviNo.WC_PageRegion.WC_PageRegionName.phHeader3
                    objPageRegion.PageRegionName = WelviNo.WC_PageRegion.WC_PageRegionName.phHeader3
                    objPageRegion.PageRegionType = WelviNo.WC_PageRegion.WC_PageRegionName.phHeader3
                    objPageRegion.PageRegionDisplayName = "Header 3"
                    objPageRegion.PageRegionID = 3
                    PageRegions.Add(objPageRegion)

                Case WelviNo.WC_PageRegion.WC_PageRegionName.phHeader4
                    objPageRegion.PageRegionName = WelviNo.WC_PageRegion.WC_PageRegionName.phHeader4
                    objPageRegion.PageRegionType = WelviNo.WC_PageRegion.WC_PageRegionName.phHeader4
                    objPageRegion.PageRegionDisplayName = "Header 4"
                    objPageRegion.PageRegionID = 4
                    PageRegions.Add(objPageRegion)

                Case WelviNo.WC_PageRegion.WC_PageRegionName.phContent1
                    objPageRegion.PageRegionName = WelviNo.WC_PageRegion.WC_PageRegionName.phContent1
                    objPageRegion.PageRegionType = WelviNo.WC_PageRegion.WC_PageRegionName.phContent1
                    objPageRegion.PageRegionDisplayName = "Content 1"
                    objPageRegion.PageRegionID = 5
                    PageRegions.Add(objPageRegion)

                Case WelviNo.WC_PageRegion.WC_PageRegionName.phSubContent1
                    objPageRegion.PageRegionName = WelviNo.WC_PageRegion.WC_PageRegionName.phSubContent1
                    objPageRegion.PageRegionType = WelviNo.WC_PageRegion.WC_PageRegionName.phSubContent1
                    objPageRegion.PageRegionDisplayName = "SubContent 1"
                    objPageRegion.PageRegionID = 6
                    PageRegions.Add(objPageRegion)

                Case WelviNo.WC_PageRegion.WC_PageRegionName.phSubContent2
                    objPageRegion.PageRegionName = WelviNo.WC_PageRegion.WC_PageRegionName.phSubContent2
                    objPageRegion.PageRegionType = WelviNo.WC_PageRegion.WC_PageRegionName.phSubContent2
                    objPageRegion.PageRegionDisplayName = "SubContent 2"
                    objPageRegion.PageRegionID = 7
                    PageRegions.Add(objPageRegion)

                Case WelviNo.WC_PageRegion.WC_PageRegionName.phSubContent3
                    objPageRegion.PageRegionName = WelviNo.WC_PageRegion.WC_PageRegionName.phSubContent3
                    objPageRegion.PageRegionType = WelviNo.WC_PageRegion.WC_PageRegionName.phSubContent3
                    objPageRegion.PageRegionDisplayName = "SubContent 3"
                    objPageRegion.PageRegionID = 8
                    PageRegions.Add(objPageRegion)

                Case WelviNo.WC_PageRegion.WC_PageRegionName.phFooter1
                    objPageRegion.PageRegionName = WelviNo.WC_PageRegion.WC_PageRegionName.phFooter1
                    objPageRegion.PageRegionType = WelviNo.WC_PageRegion.WC_PageRegionName.phFooter1
                    objPageRegion.PageRegionDisplayName = "Footer 1"
                    objPageRegion.PageRegionID = 9
                    PageRegions.Add(objPageRegion)

                Case WelviNo.WC_PageRegion.WC_PageRegionName.phFooter2
                    objPageRegion.PageRegionName = WelviNo.WC_PageRegion.WC_PageRegionName.phFooter2
                    objPageRegion.PageRegionType = WelviNo.WC_PageRegion.WC_PageRegionName.phFooter2
                    objPageRegion.PageRegionDisplayName = "Footer 2"
                    objPageRegion.PageRegionID = 10
                    PageRegions.Add(objPageRegion)

                Case WelviNo.WC_PageRegion.WC_PageRegionName.phFooter3
                    objPageRegion.PageRegionName = WelviNo.WC_PageRegion.WC_PageRegionName.phFooter3
                    objPageRegion.PageRegionType = WelviNo.WC_PageRegion.WC_PageRegionName.phFooter3
                    objPageRegion.PageRegionDisplayName = "Footer 3"
                    objPageRegion.PageRegionID = 11
                    PageRegions.Add(objPageRegion)

            End Select
        Next

        Return PageRegions
    End Function

    Public Function GetDefaultPageRegionForModuleType(ByVal PageType As WelviNo.WC_Page.WC_PageType, ByVal PageModuleType As WelviNo.WC_PageModule.WC_PageModuleType) As WelviNo.WC_PageRegion.WC_PageRegionName
        Dim ModuleRegion As WelviNo.WC_PageRegion.WC_PageRegionName = Nothing

        If PageModuleType <> WelviNo.WC_PageModule.WC_PageModuleType.General _
        AndAlso PageModuleType <> WelviNo.WC_PageModule.WC_PageModuleType.HorizontalNavigation _
        AndAlso PageModuleType <> WelviNo.WC_PageModule.WC_PageModuleType.DetailedMenu _
        AndAlso PageModuleType <> WelviNo.WC_PageModule.WC_PageModuleType.ProductInfo _
        AndAlso PageModuleType <> WelviNo.WC_PageModule.WC_PageModuleType.NewsletterRegistration _
        AndAlso PageModuleType <> WelviNo.WC_PageModule.WC_PageModuleType.DirectorySearch _
        AndAlso PageModuleType <> WelviNo.WC_PageModule.WC_PageModuleType.GoogleMapsLocator Then

            Select Case PageType
                Case Else
                    ModuleRegion = WelviNo.WC_PageRegion.WC_PageRegionName.phContent1
            End Select

        End If

        Return ModuleRegion
    End Function

    Public Function GetPageRegionName(ByVal PageRegionID As Integer) As WelviNo.WC_PageRegion.WC_PageRegionName
        Dim retPageRegionName As WelviNo.WC_PageRegion.WC_PageRegionName = Nothing

        For Each objPageRegion As WelviNo.WC_PageRegion In GetPageRegions()
            If objPageRegion.PageRegionID = PageRegionID Then
                retPageRegionName = objPageRegion.PageRegionName
            End If
        Next

        Return retPageRegionName
    End Function

End Class
