Imports System.Web
Imports WelviNo
Public Class WC_ToolboxManager
    Private mobj_PE_GlobalControlProperties As New WC_PE_GlobalControlProperties

    Public Sub SaveControlPropertySettings(ByVal PropertiesDataTable As DataTable, ByVal IsWebContentEditOnly As Boolean, ByVal PageVirtualPath As String, ByVal LayoutContainerName As String, ByVal LayoutDescription As String, ByVal LayoutDirectory As String, ByVal LayoutDisplayName As String, ByVal LayoutFileName As String, ByVal Pending As Boolean, ByVal RestoreDefaults As Boolean)
        Try
            '***********************************************************************
            'This routine saves ALL control properties on this page for this user.
            'Clear all previous changes for all controls on this page.
            '***********************************************************************
            Dim strUsername As String = WC_ApplicationManager.ApplicationInstance.WC_Username

            Dim strDateChanged As String = Date.Now.ToString

            If IsWebContentEditOnly = False Then
                Dim oLayout As New WC_PE_LayoutContainers
                Dim oGlobalProps As New WC_PE_GlobalControlProperties

                oLayout.LayoutContainerName = LayoutContainerName
                oLayout.LayoutDescription = LayoutDescription
                oLayout.LayoutDirectory = LayoutDirectory
                oLayout.LayoutDisplayName = LayoutDisplayName
                oLayout.LayoutFileName = LayoutFileName
                oLayout.DateChanged = strDateChanged
                oLayout.ChangedBy = strUsername

                If Pending = True Then
                    oLayout.Pending = 1
                    oLayout.Approved = 0
                Else
                    oLayout.Pending = 0
                    oLayout.Approved = 1
                    oLayout.DateApproved = Date.Now.ToString
                End If

                'Begin cycle through control property values and save only the ones that have changed
                'from startup. The ProposedNewValue property will be "" or "Nothing" if no property
                'changes have been made.
                'Changed on 4/16/2008 to handle null values for ProposedNewValue.
                'Some of the entries in the dataytable are for containers only,
                'i.e., no properties - in those cases, ProposedNewValue will be null.
                For Each oDR As DataRow In PropertiesDataTable.Rows

                    Dim strRawControlName As String = oDR("RawControlName").ToString
                    Dim strControlDisplayName As String = oDR("ControlDisplayName").ToString
                    Dim strControlDescription As String = oDR("ControlDescription").ToString
                    Dim strRawControlType As String = oDR("RawControlType").ToString

                    Dim strRawPropertyName As String = oDR("RawPropertyName").ToString
                    Dim strPropertyDisplayName As String = oDR("PropertyDisplayName").ToString
                    Dim strPropertyDescription As String = oDR("PropertyDescription").ToString
                    Dim strRawPropertyType As String = oDR("RawPropertyType").ToString

                    Dim strPropertyValue As String = oDR("PropertyValue").ToString.ToLower.Trim
                    Dim strPropValue As String = oDR("PropertyValue").ToString.Trim

                    Dim blnHasPropertyValue As Boolean = CBool(oDR("HasGlobalPropertyValue"))
                    Dim blnHasCustomPropertyValue As Boolean = CBool(oDR("HasCustomPropertyValue"))

                    'PropertyProposedValue is string type and is passed through from the front-
                    'end page as XML embedded as output from jquery. This is different than the
                    'original code which just evaluated the length of a JQuery string compiled
                    'at the front end to determine whether the text property was changed; rather,
                    'the change is signalled firstly by the HasCustomPropertyValue property flag
                    'in the datarow.
                    oDR("PropertyProposedValue") = strPropValue
                    If CBool(oDR("HasGlobalPropertyValue", DataRowVersion.Current)) Then
                        'Replaced GetGlobalPropertyID with optimized version that returns
                        'found PropertyID and NO ADDITIONAL calls to the db. This change requires
                        'checking the returned property id and calling Insert or Update as
                        'appropriate.
                        Dim intPropID As Integer = oGlobalProps.GetGlobalPropertyIDIfExists(strRawControlName, strRawPropertyName)
                        oGlobalProps.ControlType = strRawControlType
                        oGlobalProps.ControlName = strRawControlName
                        oGlobalProps.PropertyType = strRawPropertyType
                        If strPropertyValue.Length <= 4000 Then
                            oGlobalProps.PropertyValue = strPropValue
                        Else
                            oGlobalProps.PropertyValue_LargeText = strPropValue
                        End If
                        oGlobalProps.PropertyName = strRawPropertyName
                        'If this property currently has a global property then
                        'call update; if a newly created custom property is being propagated,
                        'then either make a simple update or, if it

                        If CBool(oDR("HasGlobalPropertyValue", DataRowVersion.Original)) Then
                            oGlobalProps.ID = intPropID
                            oGlobalProps.UpdatePE_GlobalControlproperties()
                        ElseIf CBool(oDR("HasCustomPropertyValue", DataRowVersion.Current)) = False Then
                            'There is no original global property and there is no custom property.
                            If intPropID > 0 Then
                                oGlobalProps.ID = intPropID
                                oGlobalProps.UpdatePE_GlobalControlproperties()
                            Else
                                oGlobalProps.InsertPE_GlobalControlproperties()
                            End If
                        End If
                    Else
                        If CBool(oDR("HasGlobalPropertyValue", DataRowVersion.Original)) Then
                            Dim GlobalID As Integer = mobj_PE_GlobalControlProperties.GetGlobalPropertyIDIfExists(strRawControlName, strRawPropertyName)
                            If GlobalID > 0 Then
                                mobj_PE_GlobalControlProperties.DeletePE_GlobalControlproperties(GlobalID)
                            End If
                        End If
                    End If

                    If CBool(oDR("HasCustomPropertyValue", DataRowVersion.Current)) = True Then

                        If CBool(oDR("HasCustomPropertyValue", DataRowVersion.Original)) Then
                            'This property has pre-existed as a custom property and has now
                            'been changed.

                        Else
                            'This property is newly added as a new custom property.

                        End If
                    Else
                        If CBool(oDR("HasCustomPropertyValue", DataRowVersion.Original)) Then
                            Dim strLayoutFileName As String = LayoutFileName
                            Dim oProp As New WC_PE_ControlProperties

                            Dim CustomID As Integer = oProp.GetCustomPropertyID(PageVirtualPath, strLayoutFileName, strRawControlName, strRawPropertyName)
                            If CustomID > 0 Then
                                oProp.PropertyID = CustomID
                                oProp.DeletePE_ControlProperties()

                            End If

                        End If


                    End If
                Next

                If PropertiesDataTable.Rows.Count > 0 Then
                    oLayout.SaveLayoutContainerChanges(PageVirtualPath, PropertiesDataTable, strUsername, RestoreDefaults)
                End If

            Else
                'Data ONLY WEB CONTENT
                Dim oCon As New WC_WebContentManager
                For Each oDR As DataRow In PropertiesDataTable.Rows
                    If oDR("IsWebContentControl") = True Then
                        Dim oWC As New WC_WebContent
                        oWC.ContentID = oDR("ContentID")
                        oWC.HTML = oDR("PropertyProposedValue").ToString.Trim
                        oWC.ChangedBy = strUsername
                        oWC.DateChanged = CDate(strDateChanged)

                        oCon.Update(oWC, Nothing, Nothing)
                    End If
                Next
            End If


        Catch ex As Exception
            Throw ex
        End Try
    End Sub
End Class
