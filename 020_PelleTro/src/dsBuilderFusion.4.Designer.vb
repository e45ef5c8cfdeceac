Option Strict Off
Option Explicit On

Partial Public Class dsBuilderFusion
    Inherits Global.System.Data.DataSet
    
    Partial Public Class Export_CompanyInformation2DataTable
        Inherits Global.System.Data.TypedTableBase(Of Export_CompanyInformation2Row)
        
        Private columnBuilderFusion_ID As Global.System.Data.DataColumn
        
        Private columnSales_Rep_Name As Global.System.Data.DataColumn
        
        Private columnAlternate_Contact As Global.System.Data.DataColumn
        
        Private columnCompany_Billing_Address_1 As Global.System.Data.DataColumn
        
        Private columnCompany_Billing_Address_2 As Global.System.Data.DataColumn
        
        Private columnCompany_Billing_City As Global.System.Data.DataColumn
        
        Private columnCompany_Billing_State_Abbreviation As Global.System.Data.DataColumn
        
        Private columnCompany_Billing_Zip_Code As Global.System.Data.DataColumn
        
        Private columnCompany_Billing_Email As Global.System.Data.DataColumn
        
        Private columnIndividual_Salutation As Global.System.Data.DataColumn
        
        Private columnIndividual_First_Name As Global.System.Data.DataColumn
        
        Private columnIndividual_Middle_Name As Global.System.Data.DataColumn
        
        Private columnIndividual_Last_Name As Global.System.Data.DataColumn
        
        Private columnIndividual_Suffix As Global.System.Data.DataColumn
        
        Private columnIndividual_Full_Name As Global.System.Data.DataColumn
        
        Private columnIndividual_Title As Global.System.Data.DataColumn
        
        Private columnIndividual_Birthday As Global.System.Data.DataColumn
        
        Private columnIndividual_Address_1 As Global.System.Data.DataColumn
        
        Private columnIndividual_City As Global.System.Data.DataColumn
        
        Private columnIndividual_State_Abbreviation As Global.System.Data.DataColumn
        
        Private columnIndividual_Zip_Code As Global.System.Data.DataColumn
        
        Private columnIndividual_Email As Global.System.Data.DataColumn
        
        Private columnIndividual_Phone As Global.System.Data.DataColumn
        
        Private columnIndividual_Phone_Extension As Global.System.Data.DataColumn
        
        Private columnIndividual_Cell_Phone As Global.System.Data.DataColumn
        
        Private columnIndividual_Fax As Global.System.Data.DataColumn
        
        Private _columnDon_t_send_email_messages As Global.System.Data.DataColumn
        
        Private _columnDon_t_send_fax_messages As Global.System.Data.DataColumn
        
        Private _columnMessage_Type_Opt_Out_Name As Global.System.Data.DataColumn
        
        Private columnIndividual_Address_2 As Global.System.Data.DataColumn
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event Export_CompanyInformation2RowChanged As Export_CompanyInformation2RowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event Export_CompanyInformation2RowDeleted As Export_CompanyInformation2RowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event Export_CompanyInformation2RowDeleting As Export_CompanyInformation2RowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Sub AddExport_CompanyInformation2Row(ByVal row As Export_CompanyInformation2Row)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Function AddExport_CompanyInformation2Row( _
                    ByVal BuilderFusion_ID As Integer,  _
                    ByVal Sales_Rep_Name As String,  _
                    ByVal Alternate_Contact As String,  _
                    ByVal Company_Billing_Address_1 As String,  _
                    ByVal Company_Billing_Address_2 As String,  _
                    ByVal Company_Billing_City As String,  _
                    ByVal Company_Billing_State_Abbreviation As String,  _
                    ByVal Company_Billing_Zip_Code As String,  _
                    ByVal Company_Billing_Email As String,  _
                    ByVal Individual_Salutation As String,  _
                    ByVal Individual_First_Name As String,  _
                    ByVal Individual_Middle_Name As String,  _
                    ByVal Individual_Last_Name As String,  _
                    ByVal Individual_Suffix As String,  _
                    ByVal Individual_Full_Name As String,  _
                    ByVal Individual_Title As String,  _
                    ByVal Individual_Birthday As String,  _
                    ByVal Individual_Address_1 As String,  _
                    ByVal Individual_City As String,  _
                    ByVal Individual_State_Abbreviation As String,  _
                    ByVal Individual_Zip_Code As String,  _
                    ByVal Individual_Email As String,  _
                    ByVal Individual_Phone As String,  _
                    ByVal Individual_Phone_Extension As String,  _
                    ByVal Individual_Cell_Phone As String,  _
                    ByVal Individual_Fax As String,  _
                    ByVal _Don_t_send_email_messages As String,  _
                    ByVal _Don_t_send_fax_messages As String,  _
                    ByVal _Message_Type_Opt_Out_Name As String,  _
                    ByVal Individual_Address_2 As String) As Export_CompanyInformation2Row
            Dim rowExport_CompanyInformation2Row As Export_CompanyInformation2Row = CType(Me.NewRow,Export_CompanyInformation2Row)
            Dim columnValuesArray() As Object = New Object() {BuilderFusion_ID, Sales_Rep_Name, Alternate_Contact, Company_Billing_Address_1, Company_Billing_Address_2, Company_Billing_City, Company_Billing_State_Abbreviation, Company_Billing_Zip_Code, Company_Billing_Email, Individual_Salutation, Individual_First_Name, Individual_Middle_Name, Individual_Last_Name, Individual_Suffix, Individual_Full_Name, Individual_Title, Individual_Birthday, Individual_Address_1, Individual_City, Individual_State_Abbreviation, Individual_Zip_Code, Individual_Email, Individual_Phone, Individual_Phone_Extension, Individual_Cell_Phone, Individual_Fax, _Don_t_send_email_messages, _Don_t_send_fax_messages, _Message_Type_Opt_Out_Name, Individual_Address_2}
            rowExport_CompanyInformation2Row.ItemArray = columnValuesArray
            Me.Rows.Add(rowExport_CompanyInformation2Row)
            Return rowExport_CompanyInformation2Row
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function FindByBuilderFusion_ID(ByVal BuilderFusion_ID As Integer) As Export_CompanyInformation2Row
            Return CType(Me.Rows.Find(New Object() {BuilderFusion_ID}),Export_CompanyInformation2Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As Export_CompanyInformation2DataTable = CType(MyBase.Clone,Export_CompanyInformation2DataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New Export_CompanyInformation2DataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnBuilderFusion_ID = MyBase.Columns("BuilderFusion ID")
            Me.columnSales_Rep_Name = MyBase.Columns("Sales Rep Name")
            Me.columnAlternate_Contact = MyBase.Columns("Alternate Contact")
            Me.columnCompany_Billing_Address_1 = MyBase.Columns("Company Billing Address 1")
            Me.columnCompany_Billing_Address_2 = MyBase.Columns("Company Billing Address 2")
            Me.columnCompany_Billing_City = MyBase.Columns("Company Billing City")
            Me.columnCompany_Billing_State_Abbreviation = MyBase.Columns("Company Billing State Abbreviation")
            Me.columnCompany_Billing_Zip_Code = MyBase.Columns("Company Billing Zip Code")
            Me.columnCompany_Billing_Email = MyBase.Columns("Company Billing Email")
            Me.columnIndividual_Salutation = MyBase.Columns("Individual Salutation")
            Me.columnIndividual_First_Name = MyBase.Columns("Individual First Name")
            Me.columnIndividual_Middle_Name = MyBase.Columns("Individual Middle Name")
            Me.columnIndividual_Last_Name = MyBase.Columns("Individual Last Name")
            Me.columnIndividual_Suffix = MyBase.Columns("Individual Suffix")
            Me.columnIndividual_Full_Name = MyBase.Columns("Individual Full Name")
            Me.columnIndividual_Title = MyBase.Columns("Individual Title")
            Me.columnIndividual_Birthday = MyBase.Columns("Individual Birthday")
            Me.columnIndividual_Address_1 = MyBase.Columns("Individual Address 1")
            Me.columnIndividual_City = MyBase.Columns("Individual City")
            Me.columnIndividual_State_Abbreviation = MyBase.Columns("Individual State Abbreviation")
            Me.columnIndividual_Zip_Code = MyBase.Columns("Individual Zip Code")
            Me.columnIndividual_Email = MyBase.Columns("Individual Email")
            Me.columnIndividual_Phone = MyBase.Columns("Individual Phone")
            Me.columnIndividual_Phone_Extension = MyBase.Columns("Individual Phone Extension")
            Me.columnIndividual_Cell_Phone = MyBase.Columns("Individual Cell Phone")
            Me.columnIndividual_Fax = MyBase.Columns("Individual Fax")
            Me._columnDon_t_send_email_messages = MyBase.Columns("Don't send email messages")
            Me._columnDon_t_send_fax_messages = MyBase.Columns("Don't send fax messages")
            Me._columnMessage_Type_Opt_Out_Name = MyBase.Columns("Message Type Opt-Out Name")
            Me.columnIndividual_Address_2 = MyBase.Columns("Individual Address 2")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Private Sub InitClass()
            Me.columnBuilderFusion_ID = New Global.System.Data.DataColumn("BuilderFusion ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBuilderFusion_ID)
            Me.columnSales_Rep_Name = New Global.System.Data.DataColumn("Sales Rep Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSales_Rep_Name)
            Me.columnAlternate_Contact = New Global.System.Data.DataColumn("Alternate Contact", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAlternate_Contact)
            Me.columnCompany_Billing_Address_1 = New Global.System.Data.DataColumn("Company Billing Address 1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCompany_Billing_Address_1)
            Me.columnCompany_Billing_Address_2 = New Global.System.Data.DataColumn("Company Billing Address 2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCompany_Billing_Address_2)
            Me.columnCompany_Billing_City = New Global.System.Data.DataColumn("Company Billing City", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCompany_Billing_City)
            Me.columnCompany_Billing_State_Abbreviation = New Global.System.Data.DataColumn("Company Billing State Abbreviation", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCompany_Billing_State_Abbreviation)
            Me.columnCompany_Billing_Zip_Code = New Global.System.Data.DataColumn("Company Billing Zip Code", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCompany_Billing_Zip_Code)
            Me.columnCompany_Billing_Email = New Global.System.Data.DataColumn("Company Billing Email", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCompany_Billing_Email)
            Me.columnIndividual_Salutation = New Global.System.Data.DataColumn("Individual Salutation", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIndividual_Salutation)
            Me.columnIndividual_First_Name = New Global.System.Data.DataColumn("Individual First Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIndividual_First_Name)
            Me.columnIndividual_Middle_Name = New Global.System.Data.DataColumn("Individual Middle Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIndividual_Middle_Name)
            Me.columnIndividual_Last_Name = New Global.System.Data.DataColumn("Individual Last Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIndividual_Last_Name)
            Me.columnIndividual_Suffix = New Global.System.Data.DataColumn("Individual Suffix", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIndividual_Suffix)
            Me.columnIndividual_Full_Name = New Global.System.Data.DataColumn("Individual Full Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIndividual_Full_Name)
            Me.columnIndividual_Title = New Global.System.Data.DataColumn("Individual Title", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIndividual_Title)
            Me.columnIndividual_Birthday = New Global.System.Data.DataColumn("Individual Birthday", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIndividual_Birthday)
            Me.columnIndividual_Address_1 = New Global.System.Data.DataColumn("Individual Address 1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIndividual_Address_1)
            Me.columnIndividual_City = New Global.System.Data.DataColumn("Individual City", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIndividual_City)
            Me.columnIndividual_State_Abbreviation = New Global.System.Data.DataColumn("Individual State Abbreviation", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIndividual_State_Abbreviation)
            Me.columnIndividual_Zip_Code = New Global.System.Data.DataColumn("Individual Zip Code", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIndividual_Zip_Code)
            Me.columnIndividual_Email = New Global.System.Data.DataColumn("Individual Email", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIndividual_Email)
            Me.columnIndividual_Phone = New Global.System.Data.DataColumn("Individual Phone", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIndividual_Phone)
            Me.columnIndividual_Phone_Extension = New Global.System.Data.DataColumn("Individual Phone Extension", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIndividual_Phone_Extension)
            Me.columnIndividual_Cell_Phone = New Global.System.Data.DataColumn("Individual Cell Phone", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIndividual_Cell_Phone)
            Me.columnIndividual_Fax = New Global.System.Data.DataColumn("Individual Fax", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIndividual_Fax)
            Me._columnDon_t_send_email_messages = New Global.System.Data.DataColumn("Don't send email messages", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me._columnDon_t_send_email_messages.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "_columnDon_t_send_email_messages")
            Me._columnDon_t_send_email_messages.ExtendedProperties.Add("Generator_UserColumnName", "Don't send email messages")
            MyBase.Columns.Add(Me._columnDon_t_send_email_messages)
            Me._columnDon_t_send_fax_messages = New Global.System.Data.DataColumn("Don't send fax messages", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me._columnDon_t_send_fax_messages.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "_columnDon_t_send_fax_messages")
            Me._columnDon_t_send_fax_messages.ExtendedProperties.Add("Generator_UserColumnName", "Don't send fax messages")
            MyBase.Columns.Add(Me._columnDon_t_send_fax_messages)
            Me._columnMessage_Type_Opt_Out_Name = New Global.System.Data.DataColumn("Message Type Opt-Out Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me._columnMessage_Type_Opt_Out_Name.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "_columnMessage_Type_Opt_Out_Name")
            Me._columnMessage_Type_Opt_Out_Name.ExtendedProperties.Add("Generator_UserColumnName", "Message Type Opt-Out Name")
            MyBase.Columns.Add(Me._columnMessage_Type_Opt_Out_Name)
            Me.columnIndividual_Address_2 = New Global.System.Data.DataColumn("Individual Address 2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIndividual_Address_2)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnBuilderFusion_ID}, true))
            Me.columnBuilderFusion_ID.AllowDBNull = false
            Me.columnBuilderFusion_ID.Unique = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function NewExport_CompanyInformation2Row() As Export_CompanyInformation2Row
            Return CType(Me.NewRow,Export_CompanyInformation2Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New Export_CompanyInformation2Row(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(Export_CompanyInformation2Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.Export_CompanyInformation2RowChangedEvent) Is Nothing) Then
                RaiseEvent Export_CompanyInformation2RowChanged(Me, New Export_CompanyInformation2RowChangeEvent(CType(e.Row,Export_CompanyInformation2Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.Export_CompanyInformation2RowChangingEvent) Is Nothing) Then
                RaiseEvent Export_CompanyInformation2RowChanging(Me, New Export_CompanyInformation2RowChangeEvent(CType(e.Row,Export_CompanyInformation2Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.Export_CompanyInformation2RowDeletedEvent) Is Nothing) Then
                RaiseEvent Export_CompanyInformation2RowDeleted(Me, New Export_CompanyInformation2RowChangeEvent(CType(e.Row,Export_CompanyInformation2Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.Export_CompanyInformation2RowDeletingEvent) Is Nothing) Then
                RaiseEvent Export_CompanyInformation2RowDeleting(Me, New Export_CompanyInformation2RowChangeEvent(CType(e.Row,Export_CompanyInformation2Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub RemoveExport_CompanyInformation2Row(ByVal row As Export_CompanyInformation2Row)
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
            attribute2.FixedValue = "Export_CompanyInformation2DataTable"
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
    Partial Public Class Export_CouncilsDataTable
        Inherits Global.System.Data.TypedTableBase(Of Export_CouncilsRow)
        
        Private columnBuilderFusion_ID As Global.System.Data.DataColumn
        
        Private columnPrimary_Member_BuilderFusion_ID As Global.System.Data.DataColumn
        
        Private columnCouncil_Name As Global.System.Data.DataColumn
        
        Private columnCouncil_Abbreviation As Global.System.Data.DataColumn
        
        Private columnCouncil_Description As Global.System.Data.DataColumn
        
        Private columnCouncil_Dues As Global.System.Data.DataColumn
        
        Private columnCouncil_Member_Start_Date As Global.System.Data.DataColumn
        
        Private columnCouncil_Member_End_Date As Global.System.Data.DataColumn
        
        Private columnCouncil_Member_Title As Global.System.Data.DataColumn
        
        Private columnCouncil_ID As Global.System.Data.DataColumn
        
        Private columnCouncil_Status_Name As Global.System.Data.DataColumn
        
        Private columnCouncil_Member_Notes As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Export_Councils"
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
        
    End Class
    
End Class
