Option Strict Off
Option Explicit On

Partial Public Class dsBuilderFusion
    Inherits Global.System.Data.DataSet
    
    Partial Public Class Export_AdditionalInformation1DataTable
        Inherits Global.System.Data.TypedTableBase(Of Export_AdditionalInformation1Row)
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event Export_AdditionalInformation1RowChanged As Export_AdditionalInformation1RowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event Export_AdditionalInformation1RowDeleting As Export_AdditionalInformation1RowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event Export_AdditionalInformation1RowDeleted As Export_AdditionalInformation1RowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Sub AddExport_AdditionalInformation1Row(ByVal row As Export_AdditionalInformation1Row)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Function AddExport_AdditionalInformation1Row( _
                    ByVal BuilderFusion_ID As String,  _
                    ByVal Primary_Member_BuilderFusion_ID As String,  _
                    ByVal _Roster_City_Twp__1 As String,  _
                    ByVal _Roster_City_Twp__2 As String,  _
                    ByVal _Roster_City_Twp__3 As String,  _
                    ByVal _Roster_City_Twp__4 As String,  _
                    ByVal _Roster_City_Twp__5 As String,  _
                    ByVal _Roster_City_Twp__6 As String,  _
                    ByVal _Roster_City_Twp__7 As String,  _
                    ByVal _Roster_Response_ As String,  _
                    ByVal Longitude As String,  _
                    ByVal Latitude As String,  _
                    ByVal _Display_Image_URL__Company_Logo_ As String,  _
                    ByVal Video_URL As String,  _
                    ByVal Accepts_Credit_Cards As String,  _
                    ByVal Country As String,  _
                    ByVal _ABMWCSIF___NAME___GROUP As String,  _
                    ByVal _Build_Remodel_in_what_Counties_ As String,  _
                    ByVal You_Rang As String) As Export_AdditionalInformation1Row
            Dim rowExport_AdditionalInformation1Row As Export_AdditionalInformation1Row = CType(Me.NewRow,Export_AdditionalInformation1Row)
            Dim columnValuesArray() As Object = New Object() {BuilderFusion_ID, Primary_Member_BuilderFusion_ID, _Roster_City_Twp__1, _Roster_City_Twp__2, _Roster_City_Twp__3, _Roster_City_Twp__4, _Roster_City_Twp__5, _Roster_City_Twp__6, _Roster_City_Twp__7, _Roster_Response_, Longitude, Latitude, _Display_Image_URL__Company_Logo_, Video_URL, Accepts_Credit_Cards, Country, _ABMWCSIF___NAME___GROUP, _Build_Remodel_in_what_Counties_, You_Rang}
            rowExport_AdditionalInformation1Row.ItemArray = columnValuesArray
            Me.Rows.Add(rowExport_AdditionalInformation1Row)
            Return rowExport_AdditionalInformation1Row
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As Export_AdditionalInformation1DataTable = CType(MyBase.Clone,Export_AdditionalInformation1DataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New Export_AdditionalInformation1DataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnBuilderFusion_ID = MyBase.Columns("BuilderFusion ID")
            Me.columnPrimary_Member_BuilderFusion_ID = MyBase.Columns("Primary Member BuilderFusion ID")
            Me._columnRoster_City_Twp__1 = MyBase.Columns("Roster City/Twp #1")
            Me._columnRoster_City_Twp__2 = MyBase.Columns("Roster City/Twp #2")
            Me._columnRoster_City_Twp__3 = MyBase.Columns("Roster City/Twp #3")
            Me._columnRoster_City_Twp__4 = MyBase.Columns("Roster City/Twp #4")
            Me._columnRoster_City_Twp__5 = MyBase.Columns("Roster City/Twp #5")
            Me._columnRoster_City_Twp__6 = MyBase.Columns("Roster City/Twp #6")
            Me._columnRoster_City_Twp__7 = MyBase.Columns("Roster City/Twp #7")
            Me._columnRoster_Response_ = MyBase.Columns("Roster Response?")
            Me.columnLongitude = MyBase.Columns("Longitude")
            Me.columnLatitude = MyBase.Columns("Latitude")
            Me._columnDisplay_Image_URL__Company_Logo_ = MyBase.Columns("Display Image URL (Company Logo)")
            Me.columnVideo_URL = MyBase.Columns("Video URL")
            Me.columnAccepts_Credit_Cards = MyBase.Columns("Accepts Credit Cards")
            Me.columnCountry = MyBase.Columns("Country")
            Me._columnABMWCSIF___NAME___GROUP = MyBase.Columns("ABMWCSIF - NAME / GROUP")
            Me._columnBuild_Remodel_in_what_Counties_ = MyBase.Columns("Build/Remodel in what Counties:")
            Me.columnYou_Rang = MyBase.Columns("You Rang")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Private Sub InitClass()
            Me.columnBuilderFusion_ID = New Global.System.Data.DataColumn("BuilderFusion ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBuilderFusion_ID)
            Me.columnPrimary_Member_BuilderFusion_ID = New Global.System.Data.DataColumn("Primary Member BuilderFusion ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPrimary_Member_BuilderFusion_ID)
            Me._columnRoster_City_Twp__1 = New Global.System.Data.DataColumn("Roster City/Twp #1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me._columnRoster_City_Twp__1.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "_columnRoster_City_Twp__1")
            Me._columnRoster_City_Twp__1.ExtendedProperties.Add("Generator_UserColumnName", "Roster City/Twp #1")
            MyBase.Columns.Add(Me._columnRoster_City_Twp__1)
            Me._columnRoster_City_Twp__2 = New Global.System.Data.DataColumn("Roster City/Twp #2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me._columnRoster_City_Twp__2.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "_columnRoster_City_Twp__2")
            Me._columnRoster_City_Twp__2.ExtendedProperties.Add("Generator_UserColumnName", "Roster City/Twp #2")
            MyBase.Columns.Add(Me._columnRoster_City_Twp__2)
            Me._columnRoster_City_Twp__3 = New Global.System.Data.DataColumn("Roster City/Twp #3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me._columnRoster_City_Twp__3.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "_columnRoster_City_Twp__3")
            Me._columnRoster_City_Twp__3.ExtendedProperties.Add("Generator_UserColumnName", "Roster City/Twp #3")
            MyBase.Columns.Add(Me._columnRoster_City_Twp__3)
            Me._columnRoster_City_Twp__4 = New Global.System.Data.DataColumn("Roster City/Twp #4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me._columnRoster_City_Twp__4.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "_columnRoster_City_Twp__4")
            Me._columnRoster_City_Twp__4.ExtendedProperties.Add("Generator_UserColumnName", "Roster City/Twp #4")
            MyBase.Columns.Add(Me._columnRoster_City_Twp__4)
            Me._columnRoster_City_Twp__5 = New Global.System.Data.DataColumn("Roster City/Twp #5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me._columnRoster_City_Twp__5.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "_columnRoster_City_Twp__5")
            Me._columnRoster_City_Twp__5.ExtendedProperties.Add("Generator_UserColumnName", "Roster City/Twp #5")
            MyBase.Columns.Add(Me._columnRoster_City_Twp__5)
            Me._columnRoster_City_Twp__6 = New Global.System.Data.DataColumn("Roster City/Twp #6", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me._columnRoster_City_Twp__6.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "_columnRoster_City_Twp__6")
            Me._columnRoster_City_Twp__6.ExtendedProperties.Add("Generator_UserColumnName", "Roster City/Twp #6")
            MyBase.Columns.Add(Me._columnRoster_City_Twp__6)
            Me._columnRoster_City_Twp__7 = New Global.System.Data.DataColumn("Roster City/Twp #7", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me._columnRoster_City_Twp__7.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "_columnRoster_City_Twp__7")
            Me._columnRoster_City_Twp__7.ExtendedProperties.Add("Generator_UserColumnName", "Roster City/Twp #7")
            MyBase.Columns.Add(Me._columnRoster_City_Twp__7)
            Me._columnRoster_Response_ = New Global.System.Data.DataColumn("Roster Response?", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me._columnRoster_Response_.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "_columnRoster_Response_")
            Me._columnRoster_Response_.ExtendedProperties.Add("Generator_UserColumnName", "Roster Response?")
            MyBase.Columns.Add(Me._columnRoster_Response_)
            Me.columnLongitude = New Global.System.Data.DataColumn("Longitude", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLongitude)
            Me.columnLatitude = New Global.System.Data.DataColumn("Latitude", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLatitude)
            Me._columnDisplay_Image_URL__Company_Logo_ = New Global.System.Data.DataColumn("Display Image URL (Company Logo)", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me._columnDisplay_Image_URL__Company_Logo_.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "_columnDisplay_Image_URL__Company_Logo_")
            Me._columnDisplay_Image_URL__Company_Logo_.ExtendedProperties.Add("Generator_UserColumnName", "Display Image URL (Company Logo)")
            MyBase.Columns.Add(Me._columnDisplay_Image_URL__Company_Logo_)
            Me.columnVideo_URL = New Global.System.Data.DataColumn("Video URL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVideo_URL)
            Me.columnAccepts_Credit_Cards = New Global.System.Data.DataColumn("Accepts Credit Cards", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAccepts_Credit_Cards)
            Me.columnCountry = New Global.System.Data.DataColumn("Country", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCountry)
            Me._columnABMWCSIF___NAME___GROUP = New Global.System.Data.DataColumn("ABMWCSIF - NAME / GROUP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me._columnABMWCSIF___NAME___GROUP.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "_columnABMWCSIF___NAME___GROUP")
            Me._columnABMWCSIF___NAME___GROUP.ExtendedProperties.Add("Generator_UserColumnName", "ABMWCSIF - NAME / GROUP")
            MyBase.Columns.Add(Me._columnABMWCSIF___NAME___GROUP)
            Me._columnBuild_Remodel_in_what_Counties_ = New Global.System.Data.DataColumn("Build/Remodel in what Counties:", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me._columnBuild_Remodel_in_what_Counties_.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "_columnBuild_Remodel_in_what_Counties_")
            Me._columnBuild_Remodel_in_what_Counties_.ExtendedProperties.Add("Generator_UserColumnName", "Build/Remodel in what Counties:")
            MyBase.Columns.Add(Me._columnBuild_Remodel_in_what_Counties_)
            Me.columnYou_Rang = New Global.System.Data.DataColumn("You Rang", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnYou_Rang)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function NewExport_AdditionalInformation1Row() As Export_AdditionalInformation1Row
            Return CType(Me.NewRow,Export_AdditionalInformation1Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New Export_AdditionalInformation1Row(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(Export_AdditionalInformation1Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.Export_AdditionalInformation1RowChangedEvent) Is Nothing) Then
                RaiseEvent Export_AdditionalInformation1RowChanged(Me, New Export_AdditionalInformation1RowChangeEvent(CType(e.Row,Export_AdditionalInformation1Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.Export_AdditionalInformation1RowChangingEvent) Is Nothing) Then
                RaiseEvent Export_AdditionalInformation1RowChanging(Me, New Export_AdditionalInformation1RowChangeEvent(CType(e.Row,Export_AdditionalInformation1Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.Export_AdditionalInformation1RowDeletedEvent) Is Nothing) Then
                RaiseEvent Export_AdditionalInformation1RowDeleted(Me, New Export_AdditionalInformation1RowChangeEvent(CType(e.Row,Export_AdditionalInformation1Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.Export_AdditionalInformation1RowDeletingEvent) Is Nothing) Then
                RaiseEvent Export_AdditionalInformation1RowDeleting(Me, New Export_AdditionalInformation1RowChangeEvent(CType(e.Row,Export_AdditionalInformation1Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub RemoveExport_AdditionalInformation1Row(ByVal row As Export_AdditionalInformation1Row)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsBuilderFusion = New dsBuilderFusion()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "Export_AdditionalInformation1DataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class Export_BusinessActivitiesDataTable
        Inherits Global.System.Data.TypedTableBase(Of Export_BusinessActivitiesRow)
        
        Private columnBuilderFusion_ID As Global.System.Data.DataColumn
        
        Private columnPrimary_Member_BuilderFusion_ID As Global.System.Data.DataColumn
        
        Private columnContractor_License As Global.System.Data.DataColumn
        
        Private columnContractor_License_Expires As Global.System.Data.DataColumn
        
        Private columnGeneral_Liability_Policy_Number As Global.System.Data.DataColumn
        
        Private columnGeneral_Liability_Policy_Expiration_Date As Global.System.Data.DataColumn
        
        Private columnWorkers_Comp_Policy_Number As Global.System.Data.DataColumn
        
        Private columnWorkers_Comp_Policy_Expiration_Date As Global.System.Data.DataColumn
        
        Private columnPrice_Range As Global.System.Data.DataColumn
        
        Private columnPrice_Range_Other As Global.System.Data.DataColumn
        
        Private columnBusiness_Activities As Global.System.Data.DataColumn
        
        Private columnBusiness_Activity_Group_Name As Global.System.Data.DataColumn
        
        Private columnOther_Business_Activities As Global.System.Data.DataColumn
        
        Private columnCounties As Global.System.Data.DataColumn
        
        Private columnOther_Work_Areas As Global.System.Data.DataColumn
        
        Private _columnWarranty_Provided_ As Global.System.Data.DataColumn
        
        Private columnYears_in_Business As Global.System.Data.DataColumn
        
        Private columnYears_of_Experience As Global.System.Data.DataColumn
        
        Private columnLand_Development_Listings As Global.System.Data.DataColumn
        
        Private columnLiens_or_Judgments As Global.System.Data.DataColumn
        
        Private columnBankruptcy As Global.System.Data.DataColumn
        
        Private columnPersonal_Contractor_License As Global.System.Data.DataColumn
        
        Private columnPersonal_Contractor_License_Expires As Global.System.Data.DataColumn
        
        Private columnPersonal_Years_of_Experience As Global.System.Data.DataColumn
        
        Private columnDegree_Type As Global.System.Data.DataColumn
        
        Private columnDegree_Location As Global.System.Data.DataColumn
        
        Private columnDegrees_Other As Global.System.Data.DataColumn
        
        Private columnCertified_Graduate_Builder As Global.System.Data.DataColumn
        
        Private columnGraduate_Master_Builder As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Export_BusinessActivities"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property BuilderFusion_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBuilderFusion_ID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property Primary_Member_BuilderFusion_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPrimary_Member_BuilderFusion_ID
            End Get
        End Property
        
    End Class
    
End Class
