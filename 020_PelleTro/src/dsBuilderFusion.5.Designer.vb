Option Strict Off
Option Explicit On

Partial Public Class dsBuilderFusion
    Inherits Global.System.Data.DataSet
    
    Partial Public Class Export_Events3DataTable
        Inherits Global.System.Data.TypedTableBase(Of Export_Events3Row)
        
        Private columnBuilderFusion_ID As Global.System.Data.DataColumn
        
        Private columnPrimary_Member_BuilderFusion_ID As Global.System.Data.DataColumn
        
        Private columnExhibitor_Event_Name As Global.System.Data.DataColumn
        
        Private columnExhibitor_Event_Start_Date As Global.System.Data.DataColumn
        
        Private columnExhibitor_Event_End_Date As Global.System.Data.DataColumn
        
        Private columnExhibitor_Event_Start_Time As Global.System.Data.DataColumn
        
        Private columnExhibitor_Event_End_Time As Global.System.Data.DataColumn
        
        Private columnExhibitor_Event_Address_Line_1 As Global.System.Data.DataColumn
        
        Private columnExhibitor_Event_Address_Line_2 As Global.System.Data.DataColumn
        
        Private columnExhibitor_Event_City As Global.System.Data.DataColumn
        
        Private columnExhibitor_Event_State_Abbreviation As Global.System.Data.DataColumn
        
        Private columnExhibitor_Event_Zip_Code As Global.System.Data.DataColumn
        
        Private columnExhibitor_Display_Name As Global.System.Data.DataColumn
        
        Private columnExhibitor_Confirmation_Date As Global.System.Data.DataColumn
        
        Private columnExhibitor_Electrical_Needed As Global.System.Data.DataColumn
        
        Private columnExhibitor_Amps As Global.System.Data.DataColumn
        
        Private columnExhibitor_Notes As Global.System.Data.DataColumn
        
        Private _columnExhibitor_Move_in_Date As Global.System.Data.DataColumn
        
        Private _columnExhibitor_Move_in_Time As Global.System.Data.DataColumn
        
        Private columnExhibitor_Docking_Type As Global.System.Data.DataColumn
        
        Private _columnExhibitor_Booth_Name_Number As Global.System.Data.DataColumn
        
        Private columnExhibitor_Booth_Price As Global.System.Data.DataColumn
        
        Private columnExhibitor_Invoice_Number As Global.System.Data.DataColumn
        
        Private columnExhibitor_Invoice_Total As Global.System.Data.DataColumn
        
        Private columnExhibitor_Invoice_Balance_Due As Global.System.Data.DataColumn
        
        Private columnExhibitor_Invoice_Paid_Total As Global.System.Data.DataColumn
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event Export_Events3RowDeleting As Export_Events3RowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event Export_Events3RowDeleted As Export_Events3RowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Sub AddExport_Events3Row(ByVal row As Export_Events3Row)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Function AddExport_Events3Row(ByVal BuilderFusion_ID As String, ByVal Primary_Member_BuilderFusion_ID As String, ByVal Exhibitor_Event_Name As String, ByVal Exhibitor_Event_Start_Date As String, ByVal Exhibitor_Event_End_Date As String, ByVal Exhibitor_Event_Start_Time As String, ByVal Exhibitor_Event_End_Time As String, ByVal Exhibitor_Event_Address_Line_1 As String, ByVal Exhibitor_Event_Address_Line_2 As String, ByVal Exhibitor_Event_City As String, ByVal Exhibitor_Event_State_Abbreviation As String, ByVal Exhibitor_Event_Zip_Code As String, ByVal Exhibitor_Display_Name As String, ByVal Exhibitor_Confirmation_Date As String, ByVal Exhibitor_Electrical_Needed As String, ByVal Exhibitor_Amps As String, ByVal Exhibitor_Notes As String, ByVal _Exhibitor_Move_in_Date As String, ByVal _Exhibitor_Move_in_Time As String, ByVal Exhibitor_Docking_Type As String, ByVal _Exhibitor_Booth_Name_Number As String, ByVal Exhibitor_Booth_Price As String, ByVal Exhibitor_Invoice_Number As String, ByVal Exhibitor_Invoice_Total As String, ByVal Exhibitor_Invoice_Balance_Due As String, ByVal Exhibitor_Invoice_Paid_Total As String) As Export_Events3Row
            Dim rowExport_Events3Row As Export_Events3Row = CType(Me.NewRow,Export_Events3Row)
            Dim columnValuesArray() As Object = New Object() {BuilderFusion_ID, Primary_Member_BuilderFusion_ID, Exhibitor_Event_Name, Exhibitor_Event_Start_Date, Exhibitor_Event_End_Date, Exhibitor_Event_Start_Time, Exhibitor_Event_End_Time, Exhibitor_Event_Address_Line_1, Exhibitor_Event_Address_Line_2, Exhibitor_Event_City, Exhibitor_Event_State_Abbreviation, Exhibitor_Event_Zip_Code, Exhibitor_Display_Name, Exhibitor_Confirmation_Date, Exhibitor_Electrical_Needed, Exhibitor_Amps, Exhibitor_Notes, _Exhibitor_Move_in_Date, _Exhibitor_Move_in_Time, Exhibitor_Docking_Type, _Exhibitor_Booth_Name_Number, Exhibitor_Booth_Price, Exhibitor_Invoice_Number, Exhibitor_Invoice_Total, Exhibitor_Invoice_Balance_Due, Exhibitor_Invoice_Paid_Total}
            rowExport_Events3Row.ItemArray = columnValuesArray
            Me.Rows.Add(rowExport_Events3Row)
            Return rowExport_Events3Row
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As Export_Events3DataTable = CType(MyBase.Clone,Export_Events3DataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New Export_Events3DataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnBuilderFusion_ID = MyBase.Columns("BuilderFusion ID")
            Me.columnPrimary_Member_BuilderFusion_ID = MyBase.Columns("Primary Member BuilderFusion ID")
            Me.columnExhibitor_Event_Name = MyBase.Columns("Exhibitor Event Name")
            Me.columnExhibitor_Event_Start_Date = MyBase.Columns("Exhibitor Event Start Date")
            Me.columnExhibitor_Event_End_Date = MyBase.Columns("Exhibitor Event End Date")
            Me.columnExhibitor_Event_Start_Time = MyBase.Columns("Exhibitor Event Start Time")
            Me.columnExhibitor_Event_End_Time = MyBase.Columns("Exhibitor Event End Time")
            Me.columnExhibitor_Event_Address_Line_1 = MyBase.Columns("Exhibitor Event Address Line 1")
            Me.columnExhibitor_Event_Address_Line_2 = MyBase.Columns("Exhibitor Event Address Line 2")
            Me.columnExhibitor_Event_City = MyBase.Columns("Exhibitor Event City")
            Me.columnExhibitor_Event_State_Abbreviation = MyBase.Columns("Exhibitor Event State Abbreviation")
            Me.columnExhibitor_Event_Zip_Code = MyBase.Columns("Exhibitor Event Zip Code")
            Me.columnExhibitor_Display_Name = MyBase.Columns("Exhibitor Display Name")
            Me.columnExhibitor_Confirmation_Date = MyBase.Columns("Exhibitor Confirmation Date")
            Me.columnExhibitor_Electrical_Needed = MyBase.Columns("Exhibitor Electrical Needed")
            Me.columnExhibitor_Amps = MyBase.Columns("Exhibitor Amps")
            Me.columnExhibitor_Notes = MyBase.Columns("Exhibitor Notes")
            Me._columnExhibitor_Move_in_Date = MyBase.Columns("Exhibitor Move-in Date")
            Me._columnExhibitor_Move_in_Time = MyBase.Columns("Exhibitor Move-in Time")
            Me.columnExhibitor_Docking_Type = MyBase.Columns("Exhibitor Docking Type")
            Me._columnExhibitor_Booth_Name_Number = MyBase.Columns("Exhibitor Booth Name/Number")
            Me.columnExhibitor_Booth_Price = MyBase.Columns("Exhibitor Booth Price")
            Me.columnExhibitor_Invoice_Number = MyBase.Columns("Exhibitor Invoice Number")
            Me.columnExhibitor_Invoice_Total = MyBase.Columns("Exhibitor Invoice Total")
            Me.columnExhibitor_Invoice_Balance_Due = MyBase.Columns("Exhibitor Invoice Balance Due")
            Me.columnExhibitor_Invoice_Paid_Total = MyBase.Columns("Exhibitor Invoice Paid Total")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Private Sub InitClass()
            Me.columnBuilderFusion_ID = New Global.System.Data.DataColumn("BuilderFusion ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBuilderFusion_ID)
            Me.columnPrimary_Member_BuilderFusion_ID = New Global.System.Data.DataColumn("Primary Member BuilderFusion ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPrimary_Member_BuilderFusion_ID)
            Me.columnExhibitor_Event_Name = New Global.System.Data.DataColumn("Exhibitor Event Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExhibitor_Event_Name)
            Me.columnExhibitor_Event_Start_Date = New Global.System.Data.DataColumn("Exhibitor Event Start Date", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExhibitor_Event_Start_Date)
            Me.columnExhibitor_Event_End_Date = New Global.System.Data.DataColumn("Exhibitor Event End Date", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExhibitor_Event_End_Date)
            Me.columnExhibitor_Event_Start_Time = New Global.System.Data.DataColumn("Exhibitor Event Start Time", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExhibitor_Event_Start_Time)
            Me.columnExhibitor_Event_End_Time = New Global.System.Data.DataColumn("Exhibitor Event End Time", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExhibitor_Event_End_Time)
            Me.columnExhibitor_Event_Address_Line_1 = New Global.System.Data.DataColumn("Exhibitor Event Address Line 1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExhibitor_Event_Address_Line_1)
            Me.columnExhibitor_Event_Address_Line_2 = New Global.System.Data.DataColumn("Exhibitor Event Address Line 2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExhibitor_Event_Address_Line_2)
            Me.columnExhibitor_Event_City = New Global.System.Data.DataColumn("Exhibitor Event City", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExhibitor_Event_City)
            Me.columnExhibitor_Event_State_Abbreviation = New Global.System.Data.DataColumn("Exhibitor Event State Abbreviation", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExhibitor_Event_State_Abbreviation)
            Me.columnExhibitor_Event_Zip_Code = New Global.System.Data.DataColumn("Exhibitor Event Zip Code", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExhibitor_Event_Zip_Code)
            Me.columnExhibitor_Display_Name = New Global.System.Data.DataColumn("Exhibitor Display Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExhibitor_Display_Name)
            Me.columnExhibitor_Confirmation_Date = New Global.System.Data.DataColumn("Exhibitor Confirmation Date", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExhibitor_Confirmation_Date)
            Me.columnExhibitor_Electrical_Needed = New Global.System.Data.DataColumn("Exhibitor Electrical Needed", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExhibitor_Electrical_Needed)
            Me.columnExhibitor_Amps = New Global.System.Data.DataColumn("Exhibitor Amps", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExhibitor_Amps)
            Me.columnExhibitor_Notes = New Global.System.Data.DataColumn("Exhibitor Notes", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExhibitor_Notes)
            Me._columnExhibitor_Move_in_Date = New Global.System.Data.DataColumn("Exhibitor Move-in Date", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me._columnExhibitor_Move_in_Date.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "_columnExhibitor_Move_in_Date")
            Me._columnExhibitor_Move_in_Date.ExtendedProperties.Add("Generator_UserColumnName", "Exhibitor Move-in Date")
            MyBase.Columns.Add(Me._columnExhibitor_Move_in_Date)
            Me._columnExhibitor_Move_in_Time = New Global.System.Data.DataColumn("Exhibitor Move-in Time", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me._columnExhibitor_Move_in_Time.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "_columnExhibitor_Move_in_Time")
            Me._columnExhibitor_Move_in_Time.ExtendedProperties.Add("Generator_UserColumnName", "Exhibitor Move-in Time")
            MyBase.Columns.Add(Me._columnExhibitor_Move_in_Time)
            Me.columnExhibitor_Docking_Type = New Global.System.Data.DataColumn("Exhibitor Docking Type", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExhibitor_Docking_Type)
            Me._columnExhibitor_Booth_Name_Number = New Global.System.Data.DataColumn("Exhibitor Booth Name/Number", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me._columnExhibitor_Booth_Name_Number.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "_columnExhibitor_Booth_Name_Number")
            Me._columnExhibitor_Booth_Name_Number.ExtendedProperties.Add("Generator_UserColumnName", "Exhibitor Booth Name/Number")
            MyBase.Columns.Add(Me._columnExhibitor_Booth_Name_Number)
            Me.columnExhibitor_Booth_Price = New Global.System.Data.DataColumn("Exhibitor Booth Price", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExhibitor_Booth_Price)
            Me.columnExhibitor_Invoice_Number = New Global.System.Data.DataColumn("Exhibitor Invoice Number", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExhibitor_Invoice_Number)
            Me.columnExhibitor_Invoice_Total = New Global.System.Data.DataColumn("Exhibitor Invoice Total", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExhibitor_Invoice_Total)
            Me.columnExhibitor_Invoice_Balance_Due = New Global.System.Data.DataColumn("Exhibitor Invoice Balance Due", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExhibitor_Invoice_Balance_Due)
            Me.columnExhibitor_Invoice_Paid_Total = New Global.System.Data.DataColumn("Exhibitor Invoice Paid Total", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExhibitor_Invoice_Paid_Total)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function NewExport_Events3Row() As Export_Events3Row
            Return CType(Me.NewRow,Export_Events3Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New Export_Events3Row(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(Export_Events3Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent Export_Events3RowChanged(Me, New Export_Events3RowChangeEvent(CType(e.Row,Export_Events3Row), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent Export_Events3RowChanging(Me, New Export_Events3RowChangeEvent(CType(e.Row,Export_Events3Row), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent Export_Events3RowDeleted(Me, New Export_Events3RowChangeEvent(CType(e.Row,Export_Events3Row), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent Export_Events3RowDeleting(Me, New Export_Events3RowChangeEvent(CType(e.Row,Export_Events3Row), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub RemoveExport_Events3Row(ByVal row As Export_Events3Row)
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
            attribute2.FixedValue = "Export_Events3DataTable"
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
    Partial Public Class Export_MessagingDataTable
        Inherits Global.System.Data.TypedTableBase(Of Export_MessagingRow)
        
        Private columnBuilderFusion_ID As Global.System.Data.DataColumn
        
        Private columnPrimary_Member_BuilderFusion_ID As Global.System.Data.DataColumn
        
        Private columnStatic_Message_Recipients_Group_Name As Global.System.Data.DataColumn
        
        Private columnStatic_Message_Recipients_Group_Description As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Export_Messaging"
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
        Public ReadOnly Property Static_Message_Recipients_Group_NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStatic_Message_Recipients_Group_Name
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property Static_Message_Recipients_Group_DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStatic_Message_Recipients_Group_Description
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As Export_MessagingRow
            Get
                Return CType(Me.Rows(index),Export_MessagingRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event Export_MessagingRowChanging As Export_MessagingRowChangeEventHandler
        
    End Class
    
End Class
