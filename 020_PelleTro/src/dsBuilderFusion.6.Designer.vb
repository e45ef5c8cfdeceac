Partial Public Class dsBuilderFusion
    Inherits Global.System.Data.DataSet
    
    Partial Public Class Export_BELBETOInformation1DataTable
        Inherits Global.System.Data.TypedTableBase(Of Export_BELBETOInformation1Row)
        
        Private columnBuilderFusion_ID As Global.System.Data.DataColumn
        
        Private columnHBA_Number As Global.System.Data.DataColumn
        
        Private columnBELBETO_Person_ID As Global.System.Data.DataColumn
        
        Private columnBELBETO_Company_ID As Global.System.Data.DataColumn
        
        Private columnBELBETO_Subscription_ID As Global.System.Data.DataColumn
        
        Private columnBELBETO_Title_Name As Global.System.Data.DataColumn
        
        Private columnBELBETO_Custom_Title As Global.System.Data.DataColumn
        
        Private columnBELBETO_Primary_Business_Activity As Global.System.Data.DataColumn
        
        Private columnBELBETO_Secondary_Business_Activity As Global.System.Data.DataColumn
        
        Private columnBELBETO_Tertiary_Business_Activity As Global.System.Data.DataColumn
        
        Private _columnBELBETO___of_Employees As Global.System.Data.DataColumn
        
        Private _columnBELBETO___Volume As Global.System.Data.DataColumn
        
        Private _columnBELBETO___of_Units As Global.System.Data.DataColumn
        
        Private columnHas_a_Spike As Global.System.Data.DataColumn
        
        Private columnHas_an_External_Spike As Global.System.Data.DataColumn
        
        Private columnIs_a_Spike As Global.System.Data.DataColumn
        
        Private columnSpike_HBA_Number As Global.System.Data.DataColumn
        
        Private columnSpike_BELBETO_Person_ID As Global.System.Data.DataColumn
        
        Private columnSpike_Prefix As Global.System.Data.DataColumn
        
        Private columnSpike_First_Name As Global.System.Data.DataColumn
        
        Private columnSpike_Middle_Name As Global.System.Data.DataColumn
        
        Private columnSpike_Last_Name As Global.System.Data.DataColumn
        
        Private columnSpike_Suffix As Global.System.Data.DataColumn
        
        Private columnSpike_Full_Name As Global.System.Data.DataColumn
        
        Private columnSpike_Address_Line_1 As Global.System.Data.DataColumn
        
        Private columnSpike_Address_Line_2 As Global.System.Data.DataColumn
        
        Private columnSpike_City As Global.System.Data.DataColumn
        
        Private columnSpike_State As Global.System.Data.DataColumn
        
        Private columnSpike_Postal_Code As Global.System.Data.DataColumn
        
        Private columnSpike_BELBETO_Company_ID As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Default Public ReadOnly Property Item(ByVal index As Integer) As Export_BELBETOInformation1Row
            Get
                Return CType(Me.Rows(index),Export_BELBETOInformation1Row)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event Export_BELBETOInformation1RowChanging As Export_BELBETOInformation1RowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event Export_BELBETOInformation1RowChanged As Export_BELBETOInformation1RowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event Export_BELBETOInformation1RowDeleting As Export_BELBETOInformation1RowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event Export_BELBETOInformation1RowDeleted As Export_BELBETOInformation1RowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Sub AddExport_BELBETOInformation1Row(ByVal row As Export_BELBETOInformation1Row)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Function AddExport_BELBETOInformation1Row( _
                    ByVal BuilderFusion_ID As String,  _
                    ByVal HBA_Number As String,  _
                    ByVal BELBETO_Person_ID As String,  _
                    ByVal BELBETO_Company_ID As String,  _
                    ByVal BELBETO_Subscription_ID As String,  _
                    ByVal BELBETO_Title_Name As String,  _
                    ByVal BELBETO_Custom_Title As String,  _
                    ByVal BELBETO_Primary_Business_Activity As String,  _
                    ByVal BELBETO_Secondary_Business_Activity As String,  _
                    ByVal BELBETO_Tertiary_Business_Activity As String,  _
                    ByVal _BELBETO___of_Employees As String,  _
                    ByVal _BELBETO___Volume As String,  _
                    ByVal _BELBETO___of_Units As String,  _
                    ByVal Has_a_Spike As String,  _
                    ByVal Has_an_External_Spike As String,  _
                    ByVal Is_a_Spike As String,  _
                    ByVal Spike_HBA_Number As String,  _
                    ByVal Spike_BELBETO_Person_ID As String,  _
                    ByVal Spike_Prefix As String,  _
                    ByVal Spike_First_Name As String,  _
                    ByVal Spike_Middle_Name As String,  _
                    ByVal Spike_Last_Name As String,  _
                    ByVal Spike_Suffix As String,  _
                    ByVal Spike_Full_Name As String,  _
                    ByVal Spike_Address_Line_1 As String,  _
                    ByVal Spike_Address_Line_2 As String,  _
                    ByVal Spike_City As String,  _
                    ByVal Spike_State As String,  _
                    ByVal Spike_Postal_Code As String,  _
                    ByVal Spike_BELBETO_Company_ID As String) As Export_BELBETOInformation1Row
            Dim rowExport_BELBETOInformation1Row As Export_BELBETOInformation1Row = CType(Me.NewRow,Export_BELBETOInformation1Row)
            Dim columnValuesArray() As Object = New Object() {BuilderFusion_ID, HBA_Number, BELBETO_Person_ID, BELBETO_Company_ID, BELBETO_Subscription_ID, BELBETO_Title_Name, BELBETO_Custom_Title, BELBETO_Primary_Business_Activity, BELBETO_Secondary_Business_Activity, BELBETO_Tertiary_Business_Activity, _BELBETO___of_Employees, _BELBETO___Volume, _BELBETO___of_Units, Has_a_Spike, Has_an_External_Spike, Is_a_Spike, Spike_HBA_Number, Spike_BELBETO_Person_ID, Spike_Prefix, Spike_First_Name, Spike_Middle_Name, Spike_Last_Name, Spike_Suffix, Spike_Full_Name, Spike_Address_Line_1, Spike_Address_Line_2, Spike_City, Spike_State, Spike_Postal_Code, Spike_BELBETO_Company_ID}
            rowExport_BELBETOInformation1Row.ItemArray = columnValuesArray
            Me.Rows.Add(rowExport_BELBETOInformation1Row)
            Return rowExport_BELBETOInformation1Row
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As Export_BELBETOInformation1DataTable = CType(MyBase.Clone,Export_BELBETOInformation1DataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New Export_BELBETOInformation1DataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnBuilderFusion_ID = MyBase.Columns("BuilderFusion ID")
            Me.columnHBA_Number = MyBase.Columns("HBA Number")
            Me.columnBELBETO_Person_ID = MyBase.Columns("BELBETO Person ID")
            Me.columnBELBETO_Company_ID = MyBase.Columns("BELBETO Company ID")
            Me.columnBELBETO_Subscription_ID = MyBase.Columns("BELBETO Subscription ID")
            Me.columnBELBETO_Title_Name = MyBase.Columns("BELBETO Title Name")
            Me.columnBELBETO_Custom_Title = MyBase.Columns("BELBETO Custom Title")
            Me.columnBELBETO_Primary_Business_Activity = MyBase.Columns("BELBETO Primary Business Activity")
            Me.columnBELBETO_Secondary_Business_Activity = MyBase.Columns("BELBETO Secondary Business Activity")
            Me.columnBELBETO_Tertiary_Business_Activity = MyBase.Columns("BELBETO Tertiary Business Activity")
            Me._columnBELBETO___of_Employees = MyBase.Columns("BELBETO # of Employees")
            Me._columnBELBETO___Volume = MyBase.Columns("BELBETO $ Volume")
            Me._columnBELBETO___of_Units = MyBase.Columns("BELBETO # of Units")
            Me.columnHas_a_Spike = MyBase.Columns("Has a Spike")
            Me.columnHas_an_External_Spike = MyBase.Columns("Has an External Spike")
            Me.columnIs_a_Spike = MyBase.Columns("Is a Spike")
            Me.columnSpike_HBA_Number = MyBase.Columns("Spike HBA Number")
            Me.columnSpike_BELBETO_Person_ID = MyBase.Columns("Spike BELBETO Person ID")
            Me.columnSpike_Prefix = MyBase.Columns("Spike Prefix")
            Me.columnSpike_First_Name = MyBase.Columns("Spike First Name")
            Me.columnSpike_Middle_Name = MyBase.Columns("Spike Middle Name")
            Me.columnSpike_Last_Name = MyBase.Columns("Spike Last Name")
            Me.columnSpike_Suffix = MyBase.Columns("Spike Suffix")
            Me.columnSpike_Full_Name = MyBase.Columns("Spike Full Name")
            Me.columnSpike_Address_Line_1 = MyBase.Columns("Spike Address Line 1")
            Me.columnSpike_Address_Line_2 = MyBase.Columns("Spike Address Line 2")
            Me.columnSpike_City = MyBase.Columns("Spike City")
            Me.columnSpike_State = MyBase.Columns("Spike State")
            Me.columnSpike_Postal_Code = MyBase.Columns("Spike Postal Code")
            Me.columnSpike_BELBETO_Company_ID = MyBase.Columns("Spike BELBETO Company ID")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Private Sub InitClass()
            Me.columnBuilderFusion_ID = New Global.System.Data.DataColumn("BuilderFusion ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBuilderFusion_ID)
            Me.columnHBA_Number = New Global.System.Data.DataColumn("HBA Number", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHBA_Number)
            Me.columnBELBETO_Person_ID = New Global.System.Data.DataColumn("BELBETO Person ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBELBETO_Person_ID)
            Me.columnBELBETO_Company_ID = New Global.System.Data.DataColumn("BELBETO Company ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBELBETO_Company_ID)
            Me.columnBELBETO_Subscription_ID = New Global.System.Data.DataColumn("BELBETO Subscription ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBELBETO_Subscription_ID)
            Me.columnBELBETO_Title_Name = New Global.System.Data.DataColumn("BELBETO Title Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBELBETO_Title_Name)
            Me.columnBELBETO_Custom_Title = New Global.System.Data.DataColumn("BELBETO Custom Title", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBELBETO_Custom_Title)
            Me.columnBELBETO_Primary_Business_Activity = New Global.System.Data.DataColumn("BELBETO Primary Business Activity", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBELBETO_Primary_Business_Activity)
            Me.columnBELBETO_Secondary_Business_Activity = New Global.System.Data.DataColumn("BELBETO Secondary Business Activity", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBELBETO_Secondary_Business_Activity)
            Me.columnBELBETO_Tertiary_Business_Activity = New Global.System.Data.DataColumn("BELBETO Tertiary Business Activity", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBELBETO_Tertiary_Business_Activity)
            Me._columnBELBETO___of_Employees = New Global.System.Data.DataColumn("BELBETO # of Employees", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me._columnBELBETO___of_Employees.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "_columnBELBETO___of_Employees")
            Me._columnBELBETO___of_Employees.ExtendedProperties.Add("Generator_UserColumnName", "BELBETO # of Employees")
            MyBase.Columns.Add(Me._columnBELBETO___of_Employees)
            Me._columnBELBETO___Volume = New Global.System.Data.DataColumn("BELBETO $ Volume", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me._columnBELBETO___Volume.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "_columnBELBETO___Volume")
            Me._columnBELBETO___Volume.ExtendedProperties.Add("Generator_UserColumnName", "BELBETO $ Volume")
            MyBase.Columns.Add(Me._columnBELBETO___Volume)
            Me._columnBELBETO___of_Units = New Global.System.Data.DataColumn("BELBETO # of Units", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me._columnBELBETO___of_Units.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "_columnBELBETO___of_Units")
            Me._columnBELBETO___of_Units.ExtendedProperties.Add("Generator_UserColumnName", "BELBETO # of Units")
            MyBase.Columns.Add(Me._columnBELBETO___of_Units)
            Me.columnHas_a_Spike = New Global.System.Data.DataColumn("Has a Spike", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHas_a_Spike)
            Me.columnHas_an_External_Spike = New Global.System.Data.DataColumn("Has an External Spike", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHas_an_External_Spike)
            Me.columnIs_a_Spike = New Global.System.Data.DataColumn("Is a Spike", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIs_a_Spike)
            Me.columnSpike_HBA_Number = New Global.System.Data.DataColumn("Spike HBA Number", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSpike_HBA_Number)
            Me.columnSpike_BELBETO_Person_ID = New Global.System.Data.DataColumn("Spike BELBETO Person ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSpike_BELBETO_Person_ID)
            Me.columnSpike_Prefix = New Global.System.Data.DataColumn("Spike Prefix", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSpike_Prefix)
            Me.columnSpike_First_Name = New Global.System.Data.DataColumn("Spike First Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSpike_First_Name)
            Me.columnSpike_Middle_Name = New Global.System.Data.DataColumn("Spike Middle Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSpike_Middle_Name)
            Me.columnSpike_Last_Name = New Global.System.Data.DataColumn("Spike Last Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSpike_Last_Name)
            Me.columnSpike_Suffix = New Global.System.Data.DataColumn("Spike Suffix", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSpike_Suffix)
            Me.columnSpike_Full_Name = New Global.System.Data.DataColumn("Spike Full Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSpike_Full_Name)
            Me.columnSpike_Address_Line_1 = New Global.System.Data.DataColumn("Spike Address Line 1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSpike_Address_Line_1)
            Me.columnSpike_Address_Line_2 = New Global.System.Data.DataColumn("Spike Address Line 2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSpike_Address_Line_2)
            Me.columnSpike_City = New Global.System.Data.DataColumn("Spike City", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSpike_City)
            Me.columnSpike_State = New Global.System.Data.DataColumn("Spike State", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSpike_State)
            Me.columnSpike_Postal_Code = New Global.System.Data.DataColumn("Spike Postal Code", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSpike_Postal_Code)
            Me.columnSpike_BELBETO_Company_ID = New Global.System.Data.DataColumn("Spike BELBETO Company ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSpike_BELBETO_Company_ID)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function NewExport_BELBETOInformation1Row() As Export_BELBETOInformation1Row
            Return CType(Me.NewRow,Export_BELBETOInformation1Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New Export_BELBETOInformation1Row(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(Export_BELBETOInformation1Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.Export_BELBETOInformation1RowChangedEvent) Is Nothing) Then
                RaiseEvent Export_BELBETOInformation1RowChanged(Me, New Export_BELBETOInformation1RowChangeEvent(CType(e.Row,Export_BELBETOInformation1Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.Export_BELBETOInformation1RowChangingEvent) Is Nothing) Then
                RaiseEvent Export_BELBETOInformation1RowChanging(Me, New Export_BELBETOInformation1RowChangeEvent(CType(e.Row,Export_BELBETOInformation1Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.Export_BELBETOInformation1RowDeletedEvent) Is Nothing) Then
                RaiseEvent Export_BELBETOInformation1RowDeleted(Me, New Export_BELBETOInformation1RowChangeEvent(CType(e.Row,Export_BELBETOInformation1Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.Export_BELBETOInformation1RowDeletingEvent) Is Nothing) Then
                RaiseEvent Export_BELBETOInformation1RowDeleting(Me, New Export_BELBETOInformation1RowChangeEvent(CType(e.Row,Export_BELBETOInformation1Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub RemoveExport_BELBETOInformation1Row(ByVal row As Export_BELBETOInformation1Row)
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
            attribute2.FixedValue = "Export_BELBETOInformation1DataTable"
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
    Partial Public Class Export_BELBETOInformation2DataTable
        Inherits Global.System.Data.TypedTableBase(Of Export_BELBETOInformation2Row)
        
        Private columnBuilderFusion_ID As Global.System.Data.DataColumn
        
        Private columnSpike_BELBETO_Company_ID As Global.System.Data.DataColumn
        
        Private columnSpike_Company_Name As Global.System.Data.DataColumn
        
        Private columnSpike_Company_Address_Line_1 As Global.System.Data.DataColumn
        
        Private columnSpike_Company_Address_Line_2 As Global.System.Data.DataColumn
        
        Private columnSpike_Company_State As Global.System.Data.DataColumn
        
        Private columnSpike_Company_Postal_Code As Global.System.Data.DataColumn
        
        Private columnSpike_Company_Phone As Global.System.Data.DataColumn
        
        Private columnSpike_Company_Fax As Global.System.Data.DataColumn
        
        Private columnSpike_Company_Email As Global.System.Data.DataColumn
        
        Private columnSpike_Company_City As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Export_BELBETOInformation2"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
    End Class
    
End Class
