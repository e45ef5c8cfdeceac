Partial Public Class dsBuilderFusion
    Inherits Global.System.Data.DataSet
    
    Partial Public Class Export_AdditionalInformationDataTable
        Inherits Global.System.Data.TypedTableBase(Of Export_AdditionalInformationRow)
        
        Private columnBuilderFusion_ID As Global.System.Data.DataColumn
        
        Private columnPrimary_Member_BuilderFusion_ID As Global.System.Data.DataColumn
        
        Private columnAAM_Officer As Global.System.Data.DataColumn
        
        Private columnPast_President As Global.System.Data.DataColumn
        
        Private columnABMWCSIF_Trustee As Global.System.Data.DataColumn
        
        Private columnBIA_Foundation_Trustee As Global.System.Data.DataColumn
        
        Private _columnWeekly_Email_Fax As Global.System.Data.DataColumn
        
        Private _columnBBAM_Newsletter As Global.System.Data.DataColumn
        
        Private columnMbr_Connection_Contact As Global.System.Data.DataColumn
        
        Private columnRetention_Payment As Global.System.Data.DataColumn
        
        Private columnRetention_Bounty_Paid As Global.System.Data.DataColumn
        
        Private columnUnique_Identifier As Global.System.Data.DataColumn
        
        Private columnSpike_Member_ID As Global.System.Data.DataColumn
        
        Private columnParade_of_Homes As Global.System.Data.DataColumn
        
        Private columnInsurance_Agent As Global.System.Data.DataColumn
        
        Private columnAFFINITY As Global.System.Data.DataColumn
        
        Private columnAssigned_Sponsor As Global.System.Data.DataColumn
        
        Private columnReason_for_Joining As Global.System.Data.DataColumn
        
        Private _columnDate_Renewed___Joined As Global.System.Data.DataColumn
        
        Private columnLegislative_District As Global.System.Data.DataColumn
        
        Private columnLegislative_County As Global.System.Data.DataColumn
        
        Private columnLegislative_Community As Global.System.Data.DataColumn
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddExport_AdditionalInformationRow(ByVal row As Export_AdditionalInformationRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddExport_AdditionalInformationRow( _
                    ByVal BuilderFusion_ID As String,  _
                    ByVal Primary_Member_BuilderFusion_ID As String,  _
                    ByVal AAM_Officer As String,  _
                    ByVal Past_President As String,  _
                    ByVal ABMWCSIF_Trustee As String,  _
                    ByVal BIA_Foundation_Trustee As String,  _
                    ByVal _Weekly_Email_Fax As String,  _
                    ByVal _BBAM_Newsletter As String,  _
                    ByVal Mbr_Connection_Contact As String,  _
                    ByVal Retention_Payment As String,  _
                    ByVal Retention_Bounty_Paid As String,  _
                    ByVal Unique_Identifier As String,  _
                    ByVal Spike_Member_ID As String,  _
                    ByVal Parade_of_Homes As String,  _
                    ByVal Insurance_Agent As String,  _
                    ByVal AFFINITY As String,  _
                    ByVal Assigned_Sponsor As String,  _
                    ByVal Reason_for_Joining As String,  _
                    ByVal _Date_Renewed___Joined As String,  _
                    ByVal Legislative_District As String,  _
                    ByVal Legislative_County As String,  _
                    ByVal Legislative_Community As String) As Export_AdditionalInformationRow
            Dim rowExport_AdditionalInformationRow As Export_AdditionalInformationRow = CType(Me.NewRow,Export_AdditionalInformationRow)
            Dim columnValuesArray() As Object = New Object() {BuilderFusion_ID, Primary_Member_BuilderFusion_ID, AAM_Officer, Past_President, ABMWCSIF_Trustee, BIA_Foundation_Trustee, _Weekly_Email_Fax, _BBAM_Newsletter, Mbr_Connection_Contact, Retention_Payment, Retention_Bounty_Paid, Unique_Identifier, Spike_Member_ID, Parade_of_Homes, Insurance_Agent, AFFINITY, Assigned_Sponsor, Reason_for_Joining, _Date_Renewed___Joined, Legislative_District, Legislative_County, Legislative_Community}
            rowExport_AdditionalInformationRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowExport_AdditionalInformationRow)
            Return rowExport_AdditionalInformationRow
        End Function
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As Export_AdditionalInformationDataTable = CType(MyBase.Clone,Export_AdditionalInformationDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New Export_AdditionalInformationDataTable()
        End Function
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnBuilderFusion_ID = MyBase.Columns("BuilderFusion ID")
            Me.columnPrimary_Member_BuilderFusion_ID = MyBase.Columns("Primary Member BuilderFusion ID")
            Me.columnAAM_Officer = MyBase.Columns("AAM Officer")
            Me.columnPast_President = MyBase.Columns("Past President")
            Me.columnABMWCSIF_Trustee = MyBase.Columns("ABMWCSIF Trustee")
            Me.columnBIA_Foundation_Trustee = MyBase.Columns("BIA Foundation Trustee")
            Me._columnWeekly_Email_Fax = MyBase.Columns("Weekly Email/Fax")
            Me._columnBBAM_Newsletter = MyBase.Columns("BBAM/Newsletter")
            Me.columnMbr_Connection_Contact = MyBase.Columns("Mbr Connection Contact")
            Me.columnRetention_Payment = MyBase.Columns("Retention Payment")
            Me.columnRetention_Bounty_Paid = MyBase.Columns("Retention Bounty Paid")
            Me.columnUnique_Identifier = MyBase.Columns("Unique Identifier")
            Me.columnSpike_Member_ID = MyBase.Columns("Spike Member ID")
            Me.columnParade_of_Homes = MyBase.Columns("Parade of Homes")
            Me.columnInsurance_Agent = MyBase.Columns("Insurance Agent")
            Me.columnAFFINITY = MyBase.Columns("AFFINITY")
            Me.columnAssigned_Sponsor = MyBase.Columns("Assigned Sponsor")
            Me.columnReason_for_Joining = MyBase.Columns("Reason for Joining")
            Me._columnDate_Renewed___Joined = MyBase.Columns("Date Renewed / Joined")
            Me.columnLegislative_District = MyBase.Columns("Legislative District")
            Me.columnLegislative_County = MyBase.Columns("Legislative County")
            Me.columnLegislative_Community = MyBase.Columns("Legislative Community")
        End Sub
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnBuilderFusion_ID = New Global.System.Data.DataColumn("BuilderFusion ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBuilderFusion_ID)
            Me.columnPrimary_Member_BuilderFusion_ID = New Global.System.Data.DataColumn("Primary Member BuilderFusion ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPrimary_Member_BuilderFusion_ID)
            Me.columnAAM_Officer = New Global.System.Data.DataColumn("AAM Officer", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAAM_Officer)
            Me.columnPast_President = New Global.System.Data.DataColumn("Past President", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPast_President)
            Me.columnABMWCSIF_Trustee = New Global.System.Data.DataColumn("ABMWCSIF Trustee", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnABMWCSIF_Trustee)
            Me.columnBIA_Foundation_Trustee = New Global.System.Data.DataColumn("BIA Foundation Trustee", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBIA_Foundation_Trustee)
            Me._columnWeekly_Email_Fax = New Global.System.Data.DataColumn("Weekly Email/Fax", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me._columnWeekly_Email_Fax.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "_columnWeekly_Email_Fax")
            Me._columnWeekly_Email_Fax.ExtendedProperties.Add("Generator_UserColumnName", "Weekly Email/Fax")
            MyBase.Columns.Add(Me._columnWeekly_Email_Fax)
            Me._columnBBAM_Newsletter = New Global.System.Data.DataColumn("BBAM/Newsletter", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me._columnBBAM_Newsletter.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "_columnBBAM_Newsletter")
            Me._columnBBAM_Newsletter.ExtendedProperties.Add("Generator_UserColumnName", "BBAM/Newsletter")
            MyBase.Columns.Add(Me._columnBBAM_Newsletter)
            Me.columnMbr_Connection_Contact = New Global.System.Data.DataColumn("Mbr Connection Contact", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMbr_Connection_Contact)
            Me.columnRetention_Payment = New Global.System.Data.DataColumn("Retention Payment", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRetention_Payment)
            Me.columnRetention_Bounty_Paid = New Global.System.Data.DataColumn("Retention Bounty Paid", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRetention_Bounty_Paid)
            Me.columnUnique_Identifier = New Global.System.Data.DataColumn("Unique Identifier", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUnique_Identifier)
            Me.columnSpike_Member_ID = New Global.System.Data.DataColumn("Spike Member ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSpike_Member_ID)
            Me.columnParade_of_Homes = New Global.System.Data.DataColumn("Parade of Homes", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnParade_of_Homes)
            Me.columnInsurance_Agent = New Global.System.Data.DataColumn("Insurance Agent", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInsurance_Agent)
            Me.columnAFFINITY = New Global.System.Data.DataColumn("AFFINITY", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAFFINITY)
            Me.columnAssigned_Sponsor = New Global.System.Data.DataColumn("Assigned Sponsor", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAssigned_Sponsor)
            Me.columnReason_for_Joining = New Global.System.Data.DataColumn("Reason for Joining", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnReason_for_Joining)
            Me._columnDate_Renewed___Joined = New Global.System.Data.DataColumn("Date Renewed / Joined", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me._columnDate_Renewed___Joined.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "_columnDate_Renewed___Joined")
            Me._columnDate_Renewed___Joined.ExtendedProperties.Add("Generator_UserColumnName", "Date Renewed / Joined")
            MyBase.Columns.Add(Me._columnDate_Renewed___Joined)
            Me.columnLegislative_District = New Global.System.Data.DataColumn("Legislative District", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLegislative_District)
            Me.columnLegislative_County = New Global.System.Data.DataColumn("Legislative County", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLegislative_County)
            Me.columnLegislative_Community = New Global.System.Data.DataColumn("Legislative Community", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLegislative_Community)
        End Sub
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewExport_AdditionalInformationRow() As Export_AdditionalInformationRow
            Return CType(Me.NewRow,Export_AdditionalInformationRow)
        End Function
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New Export_AdditionalInformationRow(builder)
        End Function
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(Export_AdditionalInformationRow)
        End Function
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.Export_AdditionalInformationRowChangedEvent) Is Nothing) Then
                RaiseEvent Export_AdditionalInformationRowChanged(Me, New Export_AdditionalInformationRowChangeEvent(CType(e.Row,Export_AdditionalInformationRow), e.Action))
            End If
        End Sub
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.Export_AdditionalInformationRowChangingEvent) Is Nothing) Then
                RaiseEvent Export_AdditionalInformationRowChanging(Me, New Export_AdditionalInformationRowChangeEvent(CType(e.Row,Export_AdditionalInformationRow), e.Action))
            End If
        End Sub
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.Export_AdditionalInformationRowDeletedEvent) Is Nothing) Then
                RaiseEvent Export_AdditionalInformationRowDeleted(Me, New Export_AdditionalInformationRowChangeEvent(CType(e.Row,Export_AdditionalInformationRow), e.Action))
            End If
        End Sub
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.Export_AdditionalInformationRowDeletingEvent) Is Nothing) Then
                RaiseEvent Export_AdditionalInformationRowDeleting(Me, New Export_AdditionalInformationRowChangeEvent(CType(e.Row,Export_AdditionalInformationRow), e.Action))
            End If
        End Sub
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveExport_AdditionalInformationRow(ByVal row As Export_AdditionalInformationRow)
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
            attribute2.FixedValue = "Export_AdditionalInformationDataTable"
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
    Partial Public Class Export_AdditionalInformation1DataTable
        Inherits Global.System.Data.TypedTableBase(Of Export_AdditionalInformation1Row)
        
        Private columnBuilderFusion_ID As Global.System.Data.DataColumn
        
        Private columnPrimary_Member_BuilderFusion_ID As Global.System.Data.DataColumn
        
        Private _columnRoster_City_Twp__1 As Global.System.Data.DataColumn
        
        Private _columnRoster_City_Twp__2 As Global.System.Data.DataColumn
        
        Private _columnRoster_City_Twp__3 As Global.System.Data.DataColumn
        
        Private _columnRoster_City_Twp__4 As Global.System.Data.DataColumn
        
        Private _columnRoster_City_Twp__5 As Global.System.Data.DataColumn
        
        Private _columnRoster_City_Twp__6 As Global.System.Data.DataColumn
        
        Private _columnRoster_City_Twp__7 As Global.System.Data.DataColumn
        
        Private _columnRoster_Response_ As Global.System.Data.DataColumn
        
        Private columnLongitude As Global.System.Data.DataColumn
        
        Private columnLatitude As Global.System.Data.DataColumn
        
        Private _columnDisplay_Image_URL__Company_Logo_ As Global.System.Data.DataColumn
        
        Private columnVideo_URL As Global.System.Data.DataColumn
        
        Private columnAccepts_Credit_Cards As Global.System.Data.DataColumn
        
        Private columnCountry As Global.System.Data.DataColumn
        
        Private _columnABMWCSIF___NAME___GROUP As Global.System.Data.DataColumn
        
        Private _columnBuild_Remodel_in_what_Counties_ As Global.System.Data.DataColumn
        
        Private columnYou_Rang As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Export_AdditionalInformation1"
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property _Roster_City_Twp__1Column() As Global.System.Data.DataColumn
            Get
                Return Me._columnRoster_City_Twp__1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property _Roster_City_Twp__2Column() As Global.System.Data.DataColumn
            Get
                Return Me._columnRoster_City_Twp__2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property _Roster_City_Twp__3Column() As Global.System.Data.DataColumn
            Get
                Return Me._columnRoster_City_Twp__3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property _Roster_City_Twp__4Column() As Global.System.Data.DataColumn
            Get
                Return Me._columnRoster_City_Twp__4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property _Roster_City_Twp__5Column() As Global.System.Data.DataColumn
            Get
                Return Me._columnRoster_City_Twp__5
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property _Roster_City_Twp__6Column() As Global.System.Data.DataColumn
            Get
                Return Me._columnRoster_City_Twp__6
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property _Roster_City_Twp__7Column() As Global.System.Data.DataColumn
            Get
                Return Me._columnRoster_City_Twp__7
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property _Roster_Response_Column() As Global.System.Data.DataColumn
            Get
                Return Me._columnRoster_Response_
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property LongitudeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLongitude
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property LatitudeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLatitude
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property _Display_Image_URL__Company_Logo_Column() As Global.System.Data.DataColumn
            Get
                Return Me._columnDisplay_Image_URL__Company_Logo_
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property Video_URLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVideo_URL
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property Accepts_Credit_CardsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAccepts_Credit_Cards
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property CountryColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCountry
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property _ABMWCSIF___NAME___GROUPColumn() As Global.System.Data.DataColumn
            Get
                Return Me._columnABMWCSIF___NAME___GROUP
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property _Build_Remodel_in_what_Counties_Column() As Global.System.Data.DataColumn
            Get
                Return Me._columnBuild_Remodel_in_what_Counties_
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property You_RangColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnYou_Rang
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As Export_AdditionalInformation1Row
            Get
                Return CType(Me.Rows(index),Export_AdditionalInformation1Row)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event Export_AdditionalInformation1RowChanging As Export_AdditionalInformation1RowChangeEventHandler
        
    End Class
    
End Class
