Option Strict Off
Option Explicit On

Namespace dsWebMenuStyleTableAdapters
    
    '''<summary>
    '''Represents the connection and commands used to retrieve and save data.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DataObjectAttribute(true),  _
     Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner"& _ 
        ", Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Class WebMenuStyleTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        Private WithEvents _adapter As Global.System.Data.SqlClient.SqlDataAdapter
        
        Private _connection As Global.System.Data.SqlClient.SqlConnection
        
        Private _commandCollection() As Global.System.Data.SqlClient.SqlCommand
        
        Private _clearBeforeFill As Boolean
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.ClearBeforeFill = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private ReadOnly Property Adapter() As Global.System.Data.SqlClient.SqlDataAdapter
            Get
                If (Me._adapter Is Nothing) Then
                    Me.InitAdapter
                End If
                Return Me._adapter
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Property Connection() As Global.System.Data.SqlClient.SqlConnection
            Get
                If (Me._connection Is Nothing) Then
                    Me.InitConnection
                End If
                Return Me._connection
            End Get
            Set
                Me._connection = value
                If (Not (Me.Adapter.InsertCommand) Is Nothing) Then
                    Me.Adapter.InsertCommand.Connection = value
                End If
                If (Not (Me.Adapter.DeleteCommand) Is Nothing) Then
                    Me.Adapter.DeleteCommand.Connection = value
                End If
                If (Not (Me.Adapter.UpdateCommand) Is Nothing) Then
                    Me.Adapter.UpdateCommand.Connection = value
                End If
                Dim i As Integer = 0
                Do While (i < Me.CommandCollection.Length)
                    If (Not (Me.CommandCollection(i)) Is Nothing) Then
                        CType(Me.CommandCollection(i),Global.System.Data.SqlClient.SqlCommand).Connection = value
                    End If
                    i = (i + 1)
                Loop
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected ReadOnly Property CommandCollection() As Global.System.Data.SqlClient.SqlCommand()
            Get
                If (Me._commandCollection Is Nothing) Then
                    Me.InitCommandCollection
                End If
                Return Me._commandCollection
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ClearBeforeFill() As Boolean
            Get
                Return Me._clearBeforeFill
            End Get
            Set
                Me._clearBeforeFill = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitAdapter()
            Me._adapter = New Global.System.Data.SqlClient.SqlDataAdapter()
            Dim tableMapping As Global.System.Data.Common.DataTableMapping = New Global.System.Data.Common.DataTableMapping()
            tableMapping.SourceTable = "Table"
            tableMapping.DataSetTable = "WebMenuStyle"
            tableMapping.ColumnMappings.Add("ID", "ID")
            tableMapping.ColumnMappings.Add("FontName", "FontName")
            tableMapping.ColumnMappings.Add("FontBold", "FontBold")
            tableMapping.ColumnMappings.Add("FontItalic", "FontItalic")
            tableMapping.ColumnMappings.Add("FontUnderline", "FontUnderline")
            tableMapping.ColumnMappings.Add("FontSize", "FontSize")
            tableMapping.ColumnMappings.Add("ForeColor", "ForeColor")
            tableMapping.ColumnMappings.Add("BackColor", "BackColor")
            tableMapping.ColumnMappings.Add("BorderColor", "BorderColor")
            tableMapping.ColumnMappings.Add("BorderStyle", "BorderStyle")
            tableMapping.ColumnMappings.Add("BorderWidth", "BorderWidth")
            tableMapping.ColumnMappings.Add("Height", "Height")
            tableMapping.ColumnMappings.Add("Width", "Width")
            tableMapping.ColumnMappings.Add("DissapearAfter", "DissapearAfter")
            tableMapping.ColumnMappings.Add("BottomSeperatorImageURL", "BottomSeperatorImageURL")
            tableMapping.ColumnMappings.Add("TopSeperatorImageURL", "TopSeperatorImageURL")
            tableMapping.ColumnMappings.Add("PopOutImageURL", "PopOutImageURL")
            tableMapping.ColumnMappings.Add("EnableDefaultPopOutImage", "EnableDefaultPopOutImage")
            tableMapping.ColumnMappings.Add("HorizontalOffSet", "HorizontalOffSet")
            tableMapping.ColumnMappings.Add("VerticalOffSet", "VerticalOffSet")
            tableMapping.ColumnMappings.Add("HoverStyleBackColor", "HoverStyleBackColor")
            tableMapping.ColumnMappings.Add("HoverStyleBorderColor", "HoverStyleBorderColor")
            tableMapping.ColumnMappings.Add("HoverStyleBorderStyle", "HoverStyleBorderStyle")
            tableMapping.ColumnMappings.Add("HoverStyleBorderWidth", "HoverStyleBorderWidth")
            tableMapping.ColumnMappings.Add("HoverStyleFontName", "HoverStyleFontName")
            tableMapping.ColumnMappings.Add("HoverStyleFontBold", "HoverStyleFontBold")
            tableMapping.ColumnMappings.Add("HoverStyleFontItalic", "HoverStyleFontItalic")
            tableMapping.ColumnMappings.Add("HoverStyleFontUnderline", "HoverStyleFontUnderline")
            tableMapping.ColumnMappings.Add("HoverStyleFontSize", "HoverStyleFontSize")
            tableMapping.ColumnMappings.Add("HoverStyleForeColor", "HoverStyleForeColor")
            tableMapping.ColumnMappings.Add("HoverStyleHeight", "HoverStyleHeight")
            tableMapping.ColumnMappings.Add("HoverStyleWidth", "HoverStyleWidth")
            tableMapping.ColumnMappings.Add("MenuStyleBackColor", "MenuStyleBackColor")
            tableMapping.ColumnMappings.Add("MenuStyleBorderColor", "MenuStyleBorderColor")
            tableMapping.ColumnMappings.Add("MenuStyleBorderStyle", "MenuStyleBorderStyle")
            tableMapping.ColumnMappings.Add("MenuStyleBorderWidth", "MenuStyleBorderWidth")
            tableMapping.ColumnMappings.Add("MenuStyleFontName", "MenuStyleFontName")
            tableMapping.ColumnMappings.Add("MenuStyleFontBold", "MenuStyleFontBold")
            tableMapping.ColumnMappings.Add("MenuStyleFontItalic", "MenuStyleFontItalic")
            tableMapping.ColumnMappings.Add("MenuStyleFontUnderline", "MenuStyleFontUnderline")
            tableMapping.ColumnMappings.Add("MenuStyleFontSize", "MenuStyleFontSize")
            tableMapping.ColumnMappings.Add("MenuStyleForeColor", "MenuStyleForeColor")
            tableMapping.ColumnMappings.Add("MenuStyleHeight", "MenuStyleHeight")
            tableMapping.ColumnMappings.Add("MenuStyleWidth", "MenuStyleWidth")
            Me._adapter.TableMappings.Add(tableMapping)
            Me._adapter.DeleteCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.DeleteCommand.Connection = Me.Connection
            Me._adapter.DeleteCommand.CommandText = "DELETE FROM [dbo].[WebMenuStyle] WHERE (([ID] = @Original_ID) AND ((@IsNull_Font"& _ 
                "Name = 1 AND [FontName] IS NULL) OR ([FontName] = @Original_FontName)) AND ((@Is"& _ 
                "Null_FontBold = 1 AND [FontBold] IS NULL) OR ([FontBold] = @Original_FontBold)) "& _ 
                "AND ((@IsNull_FontItalic = 1 AND [FontItalic] IS NULL) OR ([FontItalic] = @Origi"& _ 
                "nal_FontItalic)) AND ((@IsNull_FontUnderline = 1 AND [FontUnderline] IS NULL) OR"& _ 
                " ([FontUnderline] = @Original_FontUnderline)) AND ((@IsNull_FontSize = 1 AND [Fo"& _ 
                "ntSize] IS NULL) OR ([FontSize] = @Original_FontSize)) AND ((@IsNull_ForeColor ="& _ 
                " 1 AND [ForeColor] IS NULL) OR ([ForeColor] = @Original_ForeColor)) AND ((@IsNul"& _ 
                "l_BackColor = 1 AND [BackColor] IS NULL) OR ([BackColor] = @Original_BackColor))"& _ 
                " AND ((@IsNull_BorderColor = 1 AND [BorderColor] IS NULL) OR ([BorderColor] = @O"& _ 
                "riginal_BorderColor)) AND ((@IsNull_BorderStyle = 1 AND [BorderStyle] IS NULL) O"& _ 
                "R ([BorderStyle] = @Original_BorderStyle)) AND ((@IsNull_BorderWidth = 1 AND [Bo"& _ 
                "rderWidth] IS NULL) OR ([BorderWidth] = @Original_BorderWidth)) AND ((@IsNull_He"& _ 
                "ight = 1 AND [Height] IS NULL) OR ([Height] = @Original_Height)) AND ((@IsNull_W"& _ 
                "idth = 1 AND [Width] IS NULL) OR ([Width] = @Original_Width)) AND ((@IsNull_Diss"& _ 
                "apearAfter = 1 AND [DissapearAfter] IS NULL) OR ([DissapearAfter] = @Original_Di"& _ 
                "ssapearAfter)) AND ((@IsNull_EnableDefaultPopOutImage = 1 AND [EnableDefaultPopO"& _ 
                "utImage] IS NULL) OR ([EnableDefaultPopOutImage] = @Original_EnableDefaultPopOut"& _ 
                "Image)) AND ((@IsNull_HorizontalOffSet = 1 AND [HorizontalOffSet] IS NULL) OR (["& _ 
                "HorizontalOffSet] = @Original_HorizontalOffSet)) AND ((@IsNull_VerticalOffSet = "& _ 
                "1 AND [VerticalOffSet] IS NULL) OR ([VerticalOffSet] = @Original_VerticalOffSet)"& _ 
                ") AND ((@IsNull_HoverStyleBackColor = 1 AND [HoverStyleBackColor] IS NULL) OR (["& _ 
                "HoverStyleBackColor] = @Original_HoverStyleBackColor)) AND ((@IsNull_HoverStyleB"& _ 
                "orderColor = 1 AND [HoverStyleBorderColor] IS NULL) OR ([HoverStyleBorderColor] "& _ 
                "= @Original_HoverStyleBorderColor)) AND ((@IsNull_HoverStyleBorderStyle = 1 AND "& _ 
                "[HoverStyleBorderStyle] IS NULL) OR ([HoverStyleBorderStyle] = @Original_HoverSt"& _ 
                "yleBorderStyle)) AND ((@IsNull_HoverStyleBorderWidth = 1 AND [HoverStyleBorderWi"& _ 
                "dth] IS NULL) OR ([HoverStyleBorderWidth] = @Original_HoverStyleBorderWidth)) AN"& _ 
                "D ((@IsNull_HoverStyleFontName = 1 AND [HoverStyleFontName] IS NULL) OR ([HoverS"& _ 
                "tyleFontName] = @Original_HoverStyleFontName)) AND ((@IsNull_HoverStyleFontBold "& _ 
                "= 1 AND [HoverStyleFontBold] IS NULL) OR ([HoverStyleFontBold] = @Original_Hover"& _ 
                "StyleFontBold)) AND ((@IsNull_HoverStyleFontItalic = 1 AND [HoverStyleFontItalic"& _ 
                "] IS NULL) OR ([HoverStyleFontItalic] = @Original_HoverStyleFontItalic)) AND ((@"& _ 
                "IsNull_HoverStyleFontUnderline = 1 AND [HoverStyleFontUnderline] IS NULL) OR ([H"& _ 
                "overStyleFontUnderline] = @Original_HoverStyleFontUnderline)) AND ((@IsNull_Hove"& _ 
                "rStyleFontSize = 1 AND [HoverStyleFontSize] IS NULL) OR ([HoverStyleFontSize] = "& _ 
                "@Original_HoverStyleFontSize)) AND ((@IsNull_HoverStyleForeColor = 1 AND [HoverS"& _ 
                "tyleForeColor] IS NULL) OR ([HoverStyleForeColor] = @Original_HoverStyleForeColo"& _ 
                "r)) AND ((@IsNull_HoverStyleHeight = 1 AND [HoverStyleHeight] IS NULL) OR ([Hove"& _ 
                "rStyleHeight] = @Original_HoverStyleHeight)) AND ((@IsNull_HoverStyleWidth = 1 A"& _ 
                "ND [HoverStyleWidth] IS NULL) OR ([HoverStyleWidth] = @Original_HoverStyleWidth)"& _ 
                ") AND ((@IsNull_MenuStyleBackColor = 1 AND [MenuStyleBackColor] IS NULL) OR ([Me"& _ 
                "nuStyleBackColor] = @Original_MenuStyleBackColor)) AND ((@IsNull_MenuStyleBorderC"& _ 
                "olor = 1 AND [MenuStyleBorderColor] IS NULL) OR ([MenuStyleBorderColor] = @Origi"& _ 
                "nal_MenuStyleBorderColor)) AND ((@IsNull_MenuStyleBorderStyle = 1 AND [MenuStyleB"& _ 
                "orderStyle] IS NULL) OR ([MenuStyleBorderStyle] = @Original_MenuStyleBorderStyle"& _ 
                ")) AND ((@IsNull_MenuStyleBorderWidth = 1 AND [MenuStyleBorderWidth] IS NULL) OR"& _ 
                " ([MenuStyleBorderWidth] = @Original_MenuStyleBorderWidth)) AND ((@IsNull_MenuSt"& _ 
                "yleFontName = 1 AND [MenuStyleFontName] IS NULL) OR ([MenuStyleFontName] = @Orig"& _ 
                "inal_MenuStyleFontName)) AND ((@IsNull_MenuStyleFontBold = 1 AND [MenuStyleFontB"& _ 
                "old] IS NULL) OR ([MenuStyleFontBold] = @Original_MenuStyleFontBold)) AND ((@IsN"& _ 
                "ull_MenuStyleFontItalic = 1 AND [MenuStyleFontItalic] IS NULL) OR ([MenuStyleFon"& _ 
                "tItalic] = @Original_MenuStyleFontItalic)) AND ((@IsNull_MenuStyleFontUnderline ="& _ 
                " 1 AND [MenuStyleFontUnderline] IS NULL) OR ([MenuStyleFontUnderline] = @Origina"& _ 
                "l_MenuStyleFontUnderline)) AND ((@IsNull_MenuStyleFontSize = 1 AND [MenuStyleFon"& _ 
                "tSize] IS NULL) OR ([MenuStyleFontSize] = @Original_MenuStyleFontSize)) AND ((@I"& _ 
                "sNull_MenuStyleForeColor = 1 AND [MenuStyleForeColor] IS NULL) OR ([MenuStyleFor"& _ 
                "eColor] = @Original_MenuStyleForeColor)) AND ((@IsNull_MenuStyleHeight = 1 AND ["& _ 
                "MenuStyleHeight] IS NULL) OR ([MenuStyleHeight] = @Original_MenuStyleHeight)) AND"& _ 
                " ((@IsNull_MenuStyleWidth = 1 AND [MenuStyleWidth] IS NULL) OR ([MenuStyleWidth]"& _ 
                " = @Original_MenuStyleWidth)))"
            Me._adapter.DeleteCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_FontName", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FontName", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_FontName", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FontName", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_FontBold", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FontBold", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_FontBold", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FontBold", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_FontItalic", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FontItalic", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_FontItalic", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FontItalic", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_FontUnderline", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FontUnderline", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_FontUnderline", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FontUnderline", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_FontSize", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FontSize", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_FontSize", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FontSize", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_ForeColor", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ForeColor", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ForeColor", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ForeColor", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_BackColor", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BackColor", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_BackColor", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BackColor", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_BorderColor", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BorderColor", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_BorderColor", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BorderColor", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_BorderStyle", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BorderStyle", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_BorderStyle", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BorderStyle", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_BorderWidth", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BorderWidth", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_BorderWidth", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BorderWidth", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Height", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Height", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Height", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Height", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Width", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Width", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Width", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Width", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_DissapearAfter", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DissapearAfter", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_DissapearAfter", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DissapearAfter", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_EnableDefaultPopOutImage", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EnableDefaultPopOutImage", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_EnableDefaultPopOutImage", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EnableDefaultPopOutImage", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_HorizontalOffSet", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HorizontalOffSet", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_HorizontalOffSet", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HorizontalOffSet", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_VerticalOffSet", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VerticalOffSet", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_VerticalOffSet", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VerticalOffSet", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_HoverStyleBackColor", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HoverStyleBackColor", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_HoverStyleBackColor", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HoverStyleBackColor", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_HoverStyleBorderColor", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HoverStyleBorderColor", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_HoverStyleBorderColor", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HoverStyleBorderColor", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_HoverStyleBorderStyle", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HoverStyleBorderStyle", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_HoverStyleBorderStyle", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HoverStyleBorderStyle", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_HoverStyleBorderWidth", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HoverStyleBorderWidth", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_HoverStyleBorderWidth", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HoverStyleBorderWidth", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_HoverStyleFontName", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HoverStyleFontName", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_HoverStyleFontName", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HoverStyleFontName", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_HoverStyleFontBold", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HoverStyleFontBold", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_HoverStyleFontBold", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HoverStyleFontBold", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_HoverStyleFontItalic", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HoverStyleFontItalic", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_HoverStyleFontItalic", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HoverStyleFontItalic", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_HoverStyleFontUnderline", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HoverStyleFontUnderline", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_HoverStyleFontUnderline", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HoverStyleFontUnderline", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_HoverStyleFontSize", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HoverStyleFontSize", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_HoverStyleFontSize", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HoverStyleFontSize", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_HoverStyleForeColor", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HoverStyleForeColor", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_HoverStyleForeColor", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HoverStyleForeColor", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_HoverStyleHeight", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HoverStyleHeight", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_HoverStyleHeight", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HoverStyleHeight", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_HoverStyleWidth", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HoverStyleWidth", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_HoverStyleWidth", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HoverStyleWidth", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_MenuStyleBackColor", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MenuStyleBackColor", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_MenuStyleBackColor", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MenuStyleBackColor", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_MenuStyleBorderColor", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MenuStyleBorderColor", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_MenuStyleBorderColor", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MenuStyleBorderColor", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_MenuStyleBorderStyle", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MenuStyleBorderStyle", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_MenuStyleBorderStyle", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MenuStyleBorderStyle", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_MenuStyleBorderWidth", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MenuStyleBorderWidth", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_MenuStyleBorderWidth", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MenuStyleBorderWidth", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_MenuStyleFontName", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MenuStyleFontName", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_MenuStyleFontName", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MenuStyleFontName", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_MenuStyleFontBold", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MenuStyleFontBold", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_MenuStyleFontBold", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MenuStyleFontBold", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_MenuStyleFontItalic", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MenuStyleFontItalic", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_MenuStyleFontItalic", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MenuStyleFontItalic", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_MenuStyleFontUnderline", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MenuStyleFontUnderline", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_MenuStyleFontUnderline", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MenuStyleFontUnderline", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_MenuStyleFontSize", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MenuStyleFontSize", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_MenuStyleFontSize", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MenuStyleFontSize", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_MenuStyleForeColor", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MenuStyleForeColor", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_MenuStyleForeColor", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MenuStyleForeColor", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_MenuStyleHeight", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MenuStyleHeight", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_MenuStyleHeight", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MenuStyleHeight", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_MenuStyleWidth", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MenuStyleWidth", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_MenuStyleWidth", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MenuStyleWidth", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.InsertCommand.Connection = Me.Connection
            Me._adapter.InsertCommand.CommandText = "INSERT INTO [dbo].[WebMenuStyle] ([FontName], [FontBold], [FontItalic], [FontUnde"& _ 
                "rline], [FontSize], [ForeColor], [BackColor], [BorderColor], [BorderStyle], [Bor"& _ 
                "derWidth], [Height], [Width], [DissapearAfter], [BottomSeperatorImageURL], [TopS"& _ 
                "eperatorImageURL], [PopOutImageURL], [EnableDefaultPopOutImage], [HorizontalOffS"& _ 
                "et], [VerticalOffSet], [HoverStyleBackColor], [HoverStyleBorderColor], [HoverSty"& _ 
                "leBorderStyle], [HoverStyleBorderWidth], [HoverStyleFontName], [HoverStyleFontBo"& _ 
                "ld], [HoverStyleFontItalic], [HoverStyleFontUnderline], [HoverStyleFontSize], [H"& _ 
                "overStyleForeColor], [HoverStyleHeight], [HoverStyleWidth], [MenuStyleBackColor]"& _ 
                ", [MenuStyleBorderColor], [MenuStyleBorderStyle], [MenuStyleBorderWidth], [MenuS"& _ 
                "tyleFontName], [MenuStyleFontBold], [MenuStyleFontItalic], [MenuStyleFontUnderli"& _ 
                "ne], [MenuStyleFontSize], [MenuStyleForeColor], [MenuStyleHeight], [MenuStyleWid"& _ 
                "th]) VALUES (@FontName, @FontBold, @FontItalic, @FontUnderline, @FontSize, @Fore"& _ 
                "Color, @BackColor, @BorderColor, @BorderStyle, @BorderWidth, @Height, @Width, @D"& _ 
                "issapearAfter, @BottomSeperatorImageURL, @TopSeperatorImageURL, @PopOutImageURL,"& _ 
                " @EnableDefaultPopOutImage, @HorizontalOffSet, @VerticalOffSet, @HoverStyleBackC"& _ 
                "olor, @HoverStyleBorderColor, @HoverStyleBorderStyle, @HoverStyleBorderWidth, @H"& _ 
                "overStyleFontName, @HoverStyleFontBold, @HoverStyleFontItalic, @HoverStyleFontUn"& _ 
                "derline, @HoverStyleFontSize, @HoverStyleForeColor, @HoverStyleHeight, @HoverSty"& _ 
                "leWidth, @MenuStyleBackColor, @MenuStyleBorderColor, @MenuStyleBorderStyle, @Men"& _ 
                "uStyleBorderWidth, @MenuStyleFontName, @MenuStyleFontBold, @MenuStyleFontItalic,"& _ 
                " @MenuStyleFontUnderline, @MenuStyleFontSize, @MenuStyleForeColor, @MenuStyleHei"& _ 
                "ght, @MenuStyleWidth);"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELECT ID, FontName, FontBold, FontItalic, FontUnd"& _ 
                "erline, FontSize, ForeColor, BackColor, BorderColor, BorderStyle, BorderWidth, H"& _ 
                "eight, Width, DissapearAfter, BottomSeperatorImageURL, TopSeperatorImageURL, Pop"& _ 
                "OutImageURL, EnableDefaultPopOutImage, HorizontalOffSet, VerticalOffSet, HoverSt"& _ 
                "yleBackColor, HoverStyleBorderColor, HoverStyleBorderStyle, HoverStyleBorderWidt"& _ 
                "h, HoverStyleFontName, HoverStyleFontBold, HoverStyleFontItalic, HoverStyleFontU"& _ 
                "nderline, HoverStyleFontSize, HoverStyleForeColor, HoverStyleHeight, HoverStyleW"& _ 
                "idth, MenuStyleBackColor, MenuStyleBorderColor, MenuStyleBorderStyle, MenuStyleB"& _ 
                "orderWidth, MenuStyleFontName, MenuStyleFontBold, MenuStyleFontItalic, MenuStyle"& _ 
                "FontUnderline, MenuStyleFontSize, MenuStyleForeColor, MenuStyleHeight, MenuStyle"& _ 
                "Width FROM WebMenuStyle WHERE (ID = SCOPE_IDENTITY())"
            Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@FontName", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FontName", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@FontBold", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FontBold", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@FontItalic", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FontItalic", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@FontUnderline", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FontUnderline", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@FontSize", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FontSize", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ForeColor", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ForeColor", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BackColor", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BackColor", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BorderColor", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BorderColor", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BorderStyle", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BorderStyle", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BorderWidth", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BorderWidth", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Height", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Height", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Width", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Width", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DissapearAfter", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DissapearAfter", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BottomSeperatorImageURL", Global.System.Data.SqlDbType.NText, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BottomSeperatorImageURL", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TopSeperatorImageURL", Global.System.Data.SqlDbType.NText, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TopSeperatorImageURL", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PopOutImageURL", Global.System.Data.SqlDbType.NText, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PopOutImageURL", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@EnableDefaultPopOutImage", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EnableDefaultPopOutImage", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@HorizontalOffSet", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HorizontalOffSet", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VerticalOffSet", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VerticalOffSet", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@HoverStyleBackColor", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HoverStyleBackColor", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@HoverStyleBorderColor", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HoverStyleBorderColor", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@HoverStyleBorderStyle", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HoverStyleBorderStyle", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@HoverStyleBorderWidth", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HoverStyleBorderWidth", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@HoverStyleFontName", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HoverStyleFontName", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@HoverStyleFontBold", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HoverStyleFontBold", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@HoverStyleFontItalic", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HoverStyleFontItalic", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@HoverStyleFontUnderline", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HoverStyleFontUnderline", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@HoverStyleFontSize", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HoverStyleFontSize", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@HoverStyleForeColor", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HoverStyleForeColor", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@HoverStyleHeight", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HoverStyleHeight", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@HoverStyleWidth", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HoverStyleWidth", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MenuStyleBackColor", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MenuStyleBackColor", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MenuStyleBorderColor", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MenuStyleBorderColor", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MenuStyleBorderStyle", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MenuStyleBorderStyle", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MenuStyleBorderWidth", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MenuStyleBorderWidth", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MenuStyleFontName", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MenuStyleFontName", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MenuStyleFontBold", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MenuStyleFontBold", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MenuStyleFontItalic", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MenuStyleFontItalic", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MenuStyleFontUnderline", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MenuStyleFontUnderline", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MenuStyleFontSize", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MenuStyleFontSize", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MenuStyleForeColor", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MenuStyleForeColor", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MenuStyleHeight", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MenuStyleHeight", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MenuStyleWidth", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MenuStyleWidth", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.UpdateCommand.Connection = Me.Connection
            Me._adapter.UpdateCommand.CommandText = "UPDATE [dbo].[WebMenuStyle] SET [FontName] = @FontName, [FontBold] = @FontBold, ["& _ 
                "FontItalic] = @FontItalic, [FontUnderline] = @FontUnderline, [FontSize] = @FontS"& _ 
                "ize, [ForeColor] = @ForeColor, [BackColor] = @BackColor, [BorderColor] = @Border"& _ 
                "Color, [BorderStyle] = @BorderStyle, [BorderWidth] = @BorderWidth, [Height] = @H"& _ 
                "eight, [Width] = @Width, [DissapearAfter] = @DissapearAfter, [BottomSeperatorIma"& _ 
                "geURL] = @BottomSeperatorImageURL, [TopSeperatorImageURL] = @TopSeperatorImageUR"& _ 
                "L, [PopOutImageURL] = @PopOutImageURL, [EnableDefaultPopOutImage] = @EnableDefau"& _ 
                "ltPopOutImage, [HorizontalOffSet] = @HorizontalOffSet, [VerticalOffSet] = @Verti"& _ 
                "calOffSet, [HoverStyleBackColor] = @HoverStyleBackColor, [HoverStyleBorderColor]"& _ 
                " = @HoverStyleBorderColor, [HoverStyleBorderStyle] = @HoverStyleBorderStyle, [Ho"& _ 
                "verStyleBorderWidth] = @HoverStyleBorderWidth, [HoverStyleFontName] = @HoverStyl"& _ 
                "eFontName, [HoverStyleFontBold] = @HoverStyleFontBold, [HoverStyleFontItalic] = "& _ 
                "@HoverStyleFontItalic, [HoverStyleFontUnderline] = @HoverStyleFontUnderline, [Ho"& _ 
                "verStyleFontSize] = @HoverStyleFontSize, [HoverStyleForeColor] = @HoverStyleFore"& _ 
                "Color, [HoverStyleHeight] = @HoverStyleHeight, [HoverStyleWidth] = @HoverStyleWi"& _ 
                "dth, [MenuStyleBackColor] = @MenuStyleBackColor, [MenuStyleBorderColor] = @MenuS"& _ 
                "tyleBorderColor, [MenuStyleBorderStyle] = @MenuStyleBorderStyle, [MenuStyleBorde"& _ 
                "rWidth] = @MenuStyleBorderWidth, [MenuStyleFontName] = @MenuStyleFontName, [Menu"& _ 
                "StyleFontBold] = @MenuStyleFontBold, [MenuStyleFontItalic] = @MenuStyleFontItali"& _ 
                "c, [MenuStyleFontUnderline] = @MenuStyleFontUnderline, [MenuStyleFontSize] = @Men"& _ 
                "uStyleFontSize, [MenuStyleForeColor] = @MenuStyleForeColor, [MenuStyleHeight] = "& _ 
                "@MenuStyleHeight, [MenuStyleWidth] = @MenuStyleWidth WHERE (([ID] = @Original_ID"& _ 
                ") AND ((@IsNull_FontName = 1 AND [FontName] IS NULL) OR ([FontName] = @Original_"& _ 
                "FontName)) AND ((@IsNull_FontBold = 1 AND [FontBold] IS NULL) OR ([FontBold] = @"& _ 
                "Original_FontBold)) AND ((@IsNull_FontItalic = 1 AND [FontItalic] IS NULL) OR ([F"& _ 
                "ontItalic] = @Original_FontItalic)) AND ((@IsNull_FontUnderline = 1 AND [FontUnd"& _ 
                "erline] IS NULL) OR ([FontUnderline] = @Original_FontUnderline)) AND ((@IsNull_F"& _ 
                "ontSize = 1 AND [FontSize] IS NULL) OR ([FontSize] = @Original_FontSize)) AND (("& _ 
                "@IsNull_ForeColor = 1 AND [ForeColor] IS NULL) OR ([ForeColor] = @Original_ForeC"& _ 
                "olor)) AND ((@IsNull_BackColor = 1 AND [BackColor] IS NULL) OR ([BackColor] = @O"& _ 
                "riginal_BackColor)) AND ((@IsNull_BorderColor = 1 AND [BorderColor] IS NULL) OR "& _ 
                "([BorderColor] = @Original_BorderColor)) AND ((@IsNull_BorderStyle = 1 AND [Bord"& _ 
                "erStyle] IS NULL) OR ([BorderStyle] = @Original_BorderStyle)) AND ((@IsNull_Bord"& _ 
                "erWidth = 1 AND [BorderWidth] IS NULL) OR ([BorderWidth] = @Original_BorderWidth"& _ 
                ")) AND ((@IsNull_Height = 1 AND [Height] IS NULL) OR ([Height] = @Original_Heigh"& _ 
                "t)) AND ((@IsNull_Width = 1 AND [Width] IS NULL) OR ([Width] = @Original_Width))"& _ 
                " AND ((@IsNull_DissapearAfter = 1 AND [DissapearAfter] IS NULL) OR ([DissapearAft"& _ 
                "er] = @Original_DissapearAfter)) AND ((@IsNull_EnableDefaultPopOutImage = 1 AND ["& _ 
                "EnableDefaultPopOutImage] IS NULL) OR ([EnableDefaultPopOutImage] = @Original_En"& _ 
                "ableDefaultPopOutImage)) AND ((@IsNull_HorizontalOffSet = 1 AND [HorizontalOffSe"& _ 
                "t] IS NULL) OR ([HorizontalOffSet] = @Original_HorizontalOffSet)) AND ((@IsNull_"& _ 
                "VerticalOffSet = 1 AND [VerticalOffSet] IS NULL) OR ([VerticalOffSet] = @Origina"& _ 
                "l_VerticalOffSet)) AND ((@IsNull_HoverStyleBackColor = 1 AND [HoverStyleBackColo"& _ 
                "r] IS NULL) OR ([HoverStyleBackColor] = @Original_HoverStyleBackColor)) AND ((@I"& _ 
                "sNull_HoverStyleBorderColor = 1 AND [HoverStyleBorderColor] IS NULL) OR ([HoverS"& _ 
                "tyleBorderColor] = @Original_HoverStyleBorderColor)) AND ((@IsNull_HoverStyleBor"& _ 
                "derStyle = 1 AND [HoverStyleBorderStyle] IS NULL) OR ([HoverStyleBorderStyle] = "& _ 
                "@Original_HoverStyleBorderStyle)) AND ((@IsNull_HoverStyleBorderWidth = 1 AND [H"& _ 
                "overStyleBorderWidth] IS NULL) OR ([HoverStyleBorderWidth] = @Original_HoverStyl"& _ 
                "eBorderWidth)) AND ((@IsNull_HoverStyleFontName = 1 AND [HoverStyleFontName] IS "& _ 
                "NULL) OR ([HoverStyleFontName] = @Original_HoverStyleFontName)) AND ((@IsNull_Ho"& _ 
                "verStyleFontBold = 1 AND [HoverStyleFontBold] IS NULL) OR ([HoverStyleFontBold] "& _ 
                "= @Original_HoverStyleFontBold)) AND ((@IsNull_HoverStyleFontItalic = 1 AND [Hov"& _ 
                "erStyleFontItalic] IS NULL) OR ([HoverStyleFontItalic] = @Original_HoverStyleFon"& _ 
                "tItalic)) AND ((@IsNull_HoverStyleFontUnderline = 1 AND [HoverStyleFontUnderline"& _ 
                "] IS NULL) OR ([HoverStyleFontUnderline] = @Original_HoverStyleFontUnderline)) A"& _ 
                "ND ((@IsNull_HoverStyleFontSize = 1 AND [HoverStyleFontSize] IS NULL) OR ([Hover"& _ 
                "StyleFontSize] = @Original_HoverStyleFontSize)) AND ((@IsNull_HoverStyleForeColo"& _ 
                "r = 1 AND [HoverStyleForeColor] IS NULL) OR ([HoverStyleForeColor] = @Original_H"& _ 
                "overStyleForeColor)) AND ((@IsNull_HoverStyleHeight = 1 AND [HoverStyleHeight] I"& _ 
                "S NULL) OR ([HoverStyleHeight] = @Original_HoverStyleHeight)) AND ((@IsNull_Hove"& _ 
                "rStyleWidth = 1 AND [HoverStyleWidth] IS NULL) OR ([HoverStyleWidth] = @Original"& _ 
                "_HoverStyleWidth)) AND ((@IsNull_MenuStyleBackColor = 1 AND [MenuStyleBackColor]"& _ 
                " IS NULL) OR ([MenuStyleBackColor] = @Original_MenuStyleBackColor)) AND ((@IsNul"& _ 
                "l_MenuStyleBorderColor = 1 AND [MenuStyleBorderColor] IS NULL) OR ([MenuStyleBor"& _ 
                "derColor] = @Original_MenuStyleBorderColor)) AND ((@IsNull_MenuStyleBorderStyle "& _ 
                "= 1 AND [MenuStyleBorderStyle] IS NULL) OR ([MenuStyleBorderStyle] = @Original_M"& _ 
                "enuStyleBorderStyle)) AND ((@IsNull_MenuStyleBorderWidth = 1 AND [MenuStyleBorde"& _ 
                "rWidth] IS NULL) OR ([MenuStyleBorderWidth] = @Original_MenuStyleBorderWidth)) A"& _ 
                "ND ((@IsNull_MenuStyleFontName = 1 AND [MenuStyleFontName] IS NULL) OR ([MenuSty"& _ 
                "leFontName] = @Original_MenuStyleFontName)) AND ((@IsNull_MenuStyleFontBold = 1 "& _ 
                "AND [MenuStyleFontBold] IS NULL) OR ([MenuStyleFontBold] = @Original_MenuStyleFo"& _ 
                "ntBold)) AND ((@IsNull_MenuStyleFontItalic = 1 AND [MenuStyleFontItalic] IS NULL"& _ 
                ") OR ([MenuStyleFontItalic] = @Original_MenuStyleFontItalic)) AND ((@IsNull_Menu"& _ 
                "StyleFontUnderline = 1 AND [MenuStyleFontUnderline] IS NULL) OR ([MenuStyleFontU"& _ 
                "nderline] = @Original_MenuStyleFontUnderline)) AND ((@IsNull_MenuStyleFontSize ="& _ 
                " 1 AND [MenuStyleFontSize] IS NULL) OR ([MenuStyleFontSize] = @Original_MenuStyl"& _ 
                "eFontSize)) AND ((@IsNull_MenuStyleForeColor = 1 AND [MenuStyleForeColor] IS NUL"& _ 
                "L) OR ([MenuStyleForeColor] = @Original_MenuStyleForeColor)) AND ((@IsNull_MenuS"& _ 
                "tyleHeight = 1 AND [MenuStyleHeight] IS NULL) OR ([MenuStyleHeight] = @Original_"& _ 
                "MenuStyleHeight)) AND ((@IsNull_MenuStyleWidth = 1 AND [MenuStyleWidth] IS NULL)"& _ 
                " OR ([MenuStyleWidth] = @Original_MenuStyleWidth)));"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELECT ID, FontN"& _ 
                "ame, FontBold, FontItalic, FontUnderline, FontSize, ForeColor, BackColor, BorderC"& _ 
                "olor, BorderStyle, BorderWidth, Height, Width, DissapearAfter, BottomSeperatorIm"& _ 
                "ageURL, TopSeperatorImageURL, PopOutImageURL, EnableDefaultPopOutImage, Horizont"& _ 
                "alOffSet, VerticalOffSet, HoverStyleBackColor, HoverStyleBorderColor, HoverStyle"& _ 
                "BorderStyle, HoverStyleBorderWidth, HoverStyleFontName, HoverStyleFontBold, Hove"& _ 
                "rStyleFontItalic, HoverStyleFontUnderline, HoverStyleFontSize, HoverStyleForeCol"& _ 
                "or, HoverStyleHeight, HoverStyleWidth, MenuStyleBackColor, MenuStyleBorderColor,"& _ 
                " MenuStyleBorderStyle, MenuStyleBorderWidth, MenuStyleFontName, MenuStyleFontBol"& _ 
                "d, MenuStyleFontItalic, MenuStyleFontUnderline, MenuStyleFontSize, MenuStyleFore"& _ 
                "Color, MenuStyleHeight, MenuStyleWidth FROM WebMenuStyle WHERE (ID = @ID)"
            Me._adapter.UpdateCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@FontName", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FontName", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@FontBold", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FontBold", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@FontItalic", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FontItalic", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@FontUnderline", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FontUnderline", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@FontSize", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FontSize", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ForeColor", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ForeColor", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BackColor", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BackColor", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BorderColor", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BorderColor", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BorderStyle", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BorderStyle", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BorderWidth", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BorderWidth", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Height", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Height", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Width", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Width", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DissapearAfter", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DissapearAfter", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BottomSeperatorImageURL", Global.System.Data.SqlDbType.NText, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BottomSeperatorImageURL", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TopSeperatorImageURL", Global.System.Data.SqlDbType.NText, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TopSeperatorImageURL", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PopOutImageURL", Global.System.Data.SqlDbType.NText, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PopOutImageURL", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@EnableDefaultPopOutImage", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EnableDefaultPopOutImage", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@HorizontalOffSet", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HorizontalOffSet", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VerticalOffSet", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VerticalOffSet", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@HoverStyleBackColor", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HoverStyleBackColor", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@HoverStyleBorderColor", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HoverStyleBorderColor", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@HoverStyleBorderStyle", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HoverStyleBorderStyle", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@HoverStyleBorderWidth", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HoverStyleBorderWidth", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@HoverStyleFontName", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HoverStyleFontName", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@HoverStyleFontBold", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HoverStyleFontBold", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@HoverStyleFontItalic", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HoverStyleFontItalic", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@HoverStyleFontUnderline", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HoverStyleFontUnderline", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@HoverStyleFontSize", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HoverStyleFontSize", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@HoverStyleForeColor", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HoverStyleForeColor", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@HoverStyleHeight", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HoverStyleHeight", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@HoverStyleWidth", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HoverStyleWidth", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MenuStyleBackColor", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MenuStyleBackColor", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MenuStyleBorderColor", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MenuStyleBorderColor", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MenuStyleBorderStyle", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MenuStyleBorderStyle", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MenuStyleBorderWidth", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MenuStyleBorderWidth", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MenuStyleFontName", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MenuStyleFontName", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MenuStyleFontBold", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MenuStyleFontBold", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MenuStyleFontItalic", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MenuStyleFontItalic", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MenuStyleFontUnderline", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MenuStyleFontUnderline", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MenuStyleFontSize", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MenuStyleFontSize", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MenuStyleForeColor", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MenuStyleForeColor", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MenuStyleHeight", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MenuStyleHeight", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MenuStyleWidth", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MenuStyleWidth", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_FontName", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FontName", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_FontName", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FontName", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_FontBold", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FontBold", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_FontBold", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FontBold", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_FontItalic", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FontItalic", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_FontItalic", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FontItalic", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_FontUnderline", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FontUnderline", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_FontUnderline", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FontUnderline", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_FontSize", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FontSize", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_FontSize", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FontSize", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_ForeColor", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ForeColor", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ForeColor", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ForeColor", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_BackColor", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BackColor", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_BackColor", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BackColor", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_BorderColor", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BorderColor", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_BorderColor", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BorderColor", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_BorderStyle", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BorderStyle", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_BorderStyle", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BorderStyle", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_BorderWidth", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BorderWidth", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_BorderWidth", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BorderWidth", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Height", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Height", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Height", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Height", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Width", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Width", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Width", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Width", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_DissapearAfter", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DissapearAfter", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_DissapearAfter", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DissapearAfter", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_EnableDefaultPopOutImage", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EnableDefaultPopOutImage", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_EnableDefaultPopOutImage", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EnableDefaultPopOutImage", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_HorizontalOffSet", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HorizontalOffSet", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_HorizontalOffSet", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HorizontalOffSet", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_VerticalOffSet", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VerticalOffSet", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_VerticalOffSet", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VerticalOffSet", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_HoverStyleBackColor", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HoverStyleBackColor", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_HoverStyleBackColor", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HoverStyleBackColor", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_HoverStyleBorderColor", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HoverStyleBorderColor", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_HoverStyleBorderColor", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HoverStyleBorderColor", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_HoverStyleBorderStyle", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HoverStyleBorderStyle", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_HoverStyleBorderStyle", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HoverStyleBorderStyle", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_HoverStyleBorderWidth", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HoverStyleBorderWidth", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_HoverStyleBorderWidth", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HoverStyleBorderWidth", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_HoverStyleFontName", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HoverStyleFontName", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_HoverStyleFontName", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HoverStyleFontName", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_HoverStyleFontBold", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HoverStyleFontBold", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_HoverStyleFontBold", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HoverStyleFontBold", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_HoverStyleFontItalic", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HoverStyleFontItalic", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_HoverStyleFontItalic", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HoverStyleFontItalic", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_HoverStyleFontUnderline", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HoverStyleFontUnderline", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_HoverStyleFontUnderline", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HoverStyleFontUnderline", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_HoverStyleFontSize", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HoverStyleFontSize", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_HoverStyleFontSize", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HoverStyleFontSize", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_HoverStyleForeColor", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HoverStyleForeColor", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_HoverStyleForeColor", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HoverStyleForeColor", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_HoverStyleHeight", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HoverStyleHeight", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_HoverStyleHeight", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HoverStyleHeight", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_HoverStyleWidth", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HoverStyleWidth", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_HoverStyleWidth", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HoverStyleWidth", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_MenuStyleBackColor", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MenuStyleBackColor", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_MenuStyleBackColor", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MenuStyleBackColor", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_MenuStyleBorderColor", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MenuStyleBorderColor", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_MenuStyleBorderColor", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MenuStyleBorderColor", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_MenuStyleBorderStyle", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MenuStyleBorderStyle", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_MenuStyleBorderStyle", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MenuStyleBorderStyle", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_MenuStyleBorderWidth", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MenuStyleBorderWidth", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_MenuStyleBorderWidth", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MenuStyleBorderWidth", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_MenuStyleFontName", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MenuStyleFontName", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_MenuStyleFontName", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MenuStyleFontName", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_MenuStyleFontBold", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MenuStyleFontBold", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_MenuStyleFontBold", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MenuStyleFontBold", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_MenuStyleFontItalic", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MenuStyleFontItalic", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_MenuStyleFontItalic", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MenuStyleFontItalic", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_MenuStyleFontUnderline", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MenuStyleFontUnderline", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_MenuStyleFontUnderline", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MenuStyleFontUnderline", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_MenuStyleFontSize", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MenuStyleFontSize", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_MenuStyleFontSize", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MenuStyleFontSize", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_MenuStyleForeColor", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MenuStyleForeColor", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_MenuStyleForeColor", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MenuStyleForeColor", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_MenuStyleHeight", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MenuStyleHeight", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_MenuStyleHeight", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MenuStyleHeight", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_MenuStyleWidth", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MenuStyleWidth", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_MenuStyleWidth", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MenuStyleWidth", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "ID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitConnection()
            Me._connection = New Global.System.Data.SqlClient.SqlConnection()
            Me._connection.ConnectionString = "Data Source=dbserver.example;Initial Catalog=cwtdb;Persist Security Inf"& _ 
                "o=True;User ID=sa"
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitCommandCollection()
            Me._commandCollection = New Global.System.Data.SqlClient.SqlCommand(0) {}
            Me._commandCollection(0) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(0).Connection = Me.Connection
            Me._commandCollection(0).CommandText = "SELECT ID, FontName, FontBold, FontItalic, FontUnderline, FontSize, ForeColor, Ba"& _ 
                "ckColor, BorderColor, BorderStyle, BorderWidth, Height, Width, DissapearAfter, B"& _ 
                "ottomSeperatorImageURL, TopSeperatorImageURL, PopOutImageURL, EnableDefaultPopOu"& _ 
                "tImage, HorizontalOffSet, VerticalOffSet, HoverStyleBackColor, HoverStyleBorderC"& _ 
                "olor, HoverStyleBorderStyle, HoverStyleBorderWidth, HoverStyleFontName, HoverSty"& _ 
                "leFontBold, HoverStyleFontItalic, HoverStyleFontUnderline, HoverStyleFontSize, Ho"& _ 
                "verStyleForeColor, HoverStyleHeight, HoverStyleWidth, MenuStyleBackColor, MenuSt"& _ 
                "yleBorderColor, MenuStyleBorderStyle, MenuStyleBorderWidth, MenuStyleFontName, M"& _ 
                "enuStyleFontBold, MenuStyleFontItalic, MenuStyleFontUnderline, MenuStyleFontSize"& _ 
                ", MenuStyleForeColor, MenuStyleHeight, MenuStyleWidth FROM dbo.WebMenuStyle"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As dsWebMenuStyle.WebMenuStyleDataTable) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], true)>  _
        Public Overloads Overridable Function GetData() As dsWebMenuStyle.WebMenuStyleDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Dim dataTable As dsWebMenuStyle.WebMenuStyleDataTable = New dsWebMenuStyle.WebMenuStyleDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataTable As dsWebMenuStyle.WebMenuStyleDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataSet As dsWebMenuStyle) As Integer
            Return Me.Adapter.Update(dataSet, "WebMenuStyle")
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataRow As Global.System.Data.DataRow) As Integer
            Return Me.Adapter.Update(New Global.System.Data.DataRow() {dataRow})
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataRows() As Global.System.Data.DataRow) As Integer
            Return Me.Adapter.Update(dataRows)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Delete, true)>  _
        Public Overloads Overridable Function Delete(ByVal Original_ID As Integer, ByVal Original_FontName As String, ByVal Original_FontBold As Global.System.Nullable(Of Boolean), ByVal Original_FontItalic As Global.System.Nullable(Of Boolean), ByVal Original_FontUnderline As Global.System.Nullable(Of Boolean), ByVal Original_FontSize As Global.System.Nullable(Of Integer), ByVal Original_ForeColor As String, ByVal Original_BackColor As String, ByVal Original_BorderColor As String, ByVal Original_BorderStyle As String, ByVal Original_BorderWidth As Global.System.Nullable(Of Integer), ByVal Original_Height As Global.System.Nullable(Of Integer), ByVal Original_Width As Global.System.Nullable(Of Integer), ByVal Original_DissapearAfter As Global.System.Nullable(Of Integer), ByVal Original_EnableDefaultPopOutImage As Global.System.Nullable(Of Boolean), ByVal Original_HorizontalOffSet As Global.System.Nullable(Of Integer), ByVal Original_VerticalOffSet As Global.System.Nullable(Of Integer), ByVal Original_HoverStyleBackColor As String, ByVal Original_HoverStyleBorderColor As String, ByVal Original_HoverStyleBorderStyle As String, ByVal Original_HoverStyleBorderWidth As Global.System.Nullable(Of Integer), ByVal Original_HoverStyleFontName As String, ByVal Original_HoverStyleFontBold As Global.System.Nullable(Of Boolean), ByVal Original_HoverStyleFontItalic As Global.System.Nullable(Of Boolean), ByVal Original_HoverStyleFontUnderline As Global.System.Nullable(Of Boolean), ByVal Original_HoverStyleFontSize As Global.System.Nullable(Of Integer), ByVal Original_HoverStyleForeColor As String, ByVal Original_HoverStyleHeight As Global.System.Nullable(Of Integer), ByVal Original_HoverStyleWidth As Global.System.Nullable(Of Integer), ByVal Original_MenuStyleBackColor As String, ByVal Original_MenuStyleBorderColor As String, ByVal Original_MenuStyleBorderStyle As String, ByVal Original_MenuStyleBorderWidth As Global.System.Nullable(Of Integer), ByVal Original_MenuStyleFontName As String, ByVal Original_MenuStyleFontBold As Global.System.Nullable(Of Boolean), ByVal Original_MenuStyleFontItalic As Global.System.Nullable(Of Boolean), ByVal Original_MenuStyleFontUnderline As Global.System.Nullable(Of Boolean), ByVal Original_MenuStyleFontSize As Global.System.Nullable(Of Integer), ByVal Original_MenuStyleForeColor As String, ByVal Original_MenuStyleHeight As Global.System.Nullable(Of Integer), ByVal Original_MenuStyleWidth As Global.System.Nullable(Of Integer)) As Integer
            Me.Adapter.DeleteCommand.Parameters(0).Value = CType(Original_ID,Integer)
            If (Original_FontName Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(1).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(2).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(1).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(2).Value = CType(Original_FontName,String)
            End If
            If (Original_FontBold.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(3).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(4).Value = CType(Original_FontBold.Value,Boolean)
            Else
                Me.Adapter.DeleteCommand.Parameters(3).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(4).Value = Global.System.DBNull.Value
            End If
            If (Original_FontItalic.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(5).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(6).Value = CType(Original_FontItalic.Value,Boolean)
            Else
                Me.Adapter.DeleteCommand.Parameters(5).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(6).Value = Global.System.DBNull.Value
            End If
            If (Original_FontUnderline.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(7).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(8).Value = CType(Original_FontUnderline.Value,Boolean)
            Else
                Me.Adapter.DeleteCommand.Parameters(7).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(8).Value = Global.System.DBNull.Value
            End If
            If (Original_FontSize.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(9).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(10).Value = CType(Original_FontSize.Value,Integer)
            Else
                Me.Adapter.DeleteCommand.Parameters(9).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(10).Value = Global.System.DBNull.Value
            End If
            If (Original_ForeColor Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(11).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(12).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(11).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(12).Value = CType(Original_ForeColor,String)
            End If
            If (Original_BackColor Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(13).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(14).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(13).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(14).Value = CType(Original_BackColor,String)
            End If
            If (Original_BorderColor Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(15).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(16).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(15).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(16).Value = CType(Original_BorderColor,String)
            End If
            If (Original_BorderStyle Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(17).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(18).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(17).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(18).Value = CType(Original_BorderStyle,String)
            End If
            If (Original_BorderWidth.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(19).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(20).Value = CType(Original_BorderWidth.Value,Integer)
            Else
                Me.Adapter.DeleteCommand.Parameters(19).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(20).Value = Global.System.DBNull.Value
            End If
            If (Original_Height.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(21).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(22).Value = CType(Original_Height.Value,Integer)
            Else
                Me.Adapter.DeleteCommand.Parameters(21).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(22).Value = Global.System.DBNull.Value
            End If
            If (Original_Width.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(23).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(24).Value = CType(Original_Width.Value,Integer)
            Else
                Me.Adapter.DeleteCommand.Parameters(23).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(24).Value = Global.System.DBNull.Value
            End If
            If (Original_DissapearAfter.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(25).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(26).Value = CType(Original_DissapearAfter.Value,Integer)
            Else
                Me.Adapter.DeleteCommand.Parameters(25).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(26).Value = Global.System.DBNull.Value
            End If
            If (Original_EnableDefaultPopOutImage.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(27).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(28).Value = CType(Original_EnableDefaultPopOutImage.Value,Boolean)
            Else
                Me.Adapter.DeleteCommand.Parameters(27).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(28).Value = Global.System.DBNull.Value
            End If
            If (Original_HorizontalOffSet.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(29).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(30).Value = CType(Original_HorizontalOffSet.Value,Integer)
            Else
                Me.Adapter.DeleteCommand.Parameters(29).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(30).Value = Global.System.DBNull.Value
            End If
            If (Original_VerticalOffSet.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(31).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(32).Value = CType(Original_VerticalOffSet.Value,Integer)
            Else
                Me.Adapter.DeleteCommand.Parameters(31).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(32).Value = Global.System.DBNull.Value
            End If
            If (Original_HoverStyleBackColor Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(33).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(34).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(33).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(34).Value = CType(Original_HoverStyleBackColor,String)
            End If
            If (Original_HoverStyleBorderColor Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(35).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(36).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(35).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(36).Value = CType(Original_HoverStyleBorderColor,String)
            End If
            If (Original_HoverStyleBorderStyle Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(37).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(38).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(37).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(38).Value = CType(Original_HoverStyleBorderStyle,String)
            End If
            If (Original_HoverStyleBorderWidth.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(39).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(40).Value = CType(Original_HoverStyleBorderWidth.Value,Integer)
            Else
                Me.Adapter.DeleteCommand.Parameters(39).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(40).Value = Global.System.DBNull.Value
            End If
            If (Original_HoverStyleFontName Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(41).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(42).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(41).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(42).Value = CType(Original_HoverStyleFontName,String)
            End If
            If (Original_HoverStyleFontBold.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(43).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(44).Value = CType(Original_HoverStyleFontBold.Value,Boolean)
            Else
                Me.Adapter.DeleteCommand.Parameters(43).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(44).Value = Global.System.DBNull.Value
            End If
            If (Original_HoverStyleFontItalic.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(45).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(46).Value = CType(Original_HoverStyleFontItalic.Value,Boolean)
            Else
                Me.Adapter.DeleteCommand.Parameters(45).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(46).Value = Global.System.DBNull.Value
            End If
            If (Original_HoverStyleFontUnderline.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(47).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(48).Value = CType(Original_HoverStyleFontUnderline.Value,Boolean)
            Else
                Me.Adapter.DeleteCommand.Parameters(47).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(48).Value = Global.System.DBNull.Value
            End If
            If (Original_HoverStyleFontSize.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(49).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(50).Value = CType(Original_HoverStyleFontSize.Value,Integer)
            Else
                Me.Adapter.DeleteCommand.Parameters(49).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(50).Value = Global.System.DBNull.Value
            End If
            If (Original_HoverStyleForeColor Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(51).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(52).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(51).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(52).Value = CType(Original_HoverStyleForeColor,String)
            End If
            If (Original_HoverStyleHeight.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(53).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(54).Value = CType(Original_HoverStyleHeight.Value,Integer)
            Else
                Me.Adapter.DeleteCommand.Parameters(53).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(54).Value = Global.System.DBNull.Value
            End If
            If (Original_HoverStyleWidth.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(55).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(56).Value = CType(Original_HoverStyleWidth.Value,Integer)
            Else
                Me.Adapter.DeleteCommand.Parameters(55).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(56).Value = Global.System.DBNull.Value
            End If
            If (Original_MenuStyleBackColor Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(57).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(58).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(57).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(58).Value = CType(Original_MenuStyleBackColor,String)
            End If
            If (Original_MenuStyleBorderColor Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(59).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(60).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(59).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(60).Value = CType(Original_MenuStyleBorderColor,String)
            End If
            If (Original_MenuStyleBorderStyle Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(61).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(62).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(61).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(62).Value = CType(Original_MenuStyleBorderStyle,String)
            End If
            If (Original_MenuStyleBorderWidth.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(63).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(64).Value = CType(Original_MenuStyleBorderWidth.Value,Integer)
            Else
                Me.Adapter.DeleteCommand.Parameters(63).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(64).Value = Global.System.DBNull.Value
            End If
            If (Original_MenuStyleFontName Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(65).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(66).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(65).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(66).Value = CType(Original_MenuStyleFontName,String)
            End If
            If (Original_MenuStyleFontBold.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(67).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(68).Value = CType(Original_MenuStyleFontBold.Value,Boolean)
            Else
                Me.Adapter.DeleteCommand.Parameters(67).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(68).Value = Global.System.DBNull.Value
            End If
            If (Original_MenuStyleFontItalic.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(69).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(70).Value = CType(Original_MenuStyleFontItalic.Value,Boolean)
            Else
                Me.Adapter.DeleteCommand.Parameters(69).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(70).Value = Global.System.DBNull.Value
            End If
            If (Original_MenuStyleFontUnderline.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(71).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(72).Value = CType(Original_MenuStyleFontUnderline.Value,Boolean)
            Else
                Me.Adapter.DeleteCommand.Parameters(71).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(72).Value = Global.System.DBNull.Value
            End If
            If (Original_MenuStyleFontSize.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(73).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(74).Value = CType(Original_MenuStyleFontSize.Value,Integer)
            Else
                Me.Adapter.DeleteCommand.Parameters(73).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(74).Value = Global.System.DBNull.Value
            End If
            If (Original_MenuStyleForeColor Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(75).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(76).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(75).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(76).Value = CType(Original_MenuStyleForeColor,String)
            End If
            If (Original_MenuStyleHeight.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(77).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(78).Value = CType(Original_MenuStyleHeight.Value,Integer)
            Else
                Me.Adapter.DeleteCommand.Parameters(77).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(78).Value = Global.System.DBNull.Value
            End If
            If (Original_MenuStyleWidth.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(79).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(80).Value = CType(Original_MenuStyleWidth.Value,Integer)
            Else
                Me.Adapter.DeleteCommand.Parameters(79).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(80).Value = Global.System.DBNull.Value
            End If
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.DeleteCommand.Connection.State
            If ((Me.Adapter.DeleteCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.DeleteCommand.Connection.Open
            End If
            Try 
                Dim returnValue As Integer = Me.Adapter.DeleteCommand.ExecuteNonQuery
                Return returnValue
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.DeleteCommand.Connection.Close
                End If
            End Try
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Insert, true)>  _
        Public Overloads Overridable Function Insert(ByVal FontName As String, ByVal FontBold As Global.System.Nullable(Of Boolean), ByVal FontItalic As Global.System.Nullable(Of Boolean), ByVal FontUnderline As Global.System.Nullable(Of Boolean), ByVal FontSize As Global.System.Nullable(Of Integer), ByVal ForeColor As String, ByVal BackColor As String, ByVal BorderColor As String, ByVal BorderStyle As String, ByVal BorderWidth As Global.System.Nullable(Of Integer), ByVal Height As Global.System.Nullable(Of Integer), ByVal Width As Global.System.Nullable(Of Integer), ByVal DissapearAfter As Global.System.Nullable(Of Integer), ByVal BottomSeperatorImageURL As String, ByVal TopSeperatorImageURL As String, ByVal PopOutImageURL As String, ByVal EnableDefaultPopOutImage As Global.System.Nullable(Of Boolean), ByVal HorizontalOffSet As Global.System.Nullable(Of Integer), ByVal VerticalOffSet As Global.System.Nullable(Of Integer), ByVal HoverStyleBackColor As String, ByVal HoverStyleBorderColor As String, ByVal HoverStyleBorderStyle As String, ByVal HoverStyleBorderWidth As Global.System.Nullable(Of Integer), ByVal HoverStyleFontName As String, ByVal HoverStyleFontBold As Global.System.Nullable(Of Boolean), ByVal HoverStyleFontItalic As Global.System.Nullable(Of Boolean), ByVal HoverStyleFontUnderline As Global.System.Nullable(Of Boolean), ByVal HoverStyleFontSize As Global.System.Nullable(Of Integer), ByVal HoverStyleForeColor As String, ByVal HoverStyleHeight As Global.System.Nullable(Of Integer), ByVal HoverStyleWidth As Global.System.Nullable(Of Integer), ByVal MenuStyleBackColor As String, ByVal MenuStyleBorderColor As String, ByVal MenuStyleBorderStyle As String, ByVal MenuStyleBorderWidth As Global.System.Nullable(Of Integer), ByVal MenuStyleFontName As String, ByVal MenuStyleFontBold As Global.System.Nullable(Of Boolean), ByVal MenuStyleFontItalic As Global.System.Nullable(Of Boolean), ByVal MenuStyleFontUnderline As Global.System.Nullable(Of Boolean), ByVal MenuStyleFontSize As Global.System.Nullable(Of Integer), ByVal MenuStyleForeColor As String, ByVal MenuStyleHeight As Global.System.Nullable(Of Integer), ByVal MenuStyleWidth As Global.System.Nullable(Of Integer)) As Integer
            If (FontName Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(0).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(0).Value = CType(FontName,String)
            End If
            If (FontBold.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(1).Value = CType(FontBold.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(1).Value = Global.System.DBNull.Value
            End If
            If (FontItalic.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(2).Value = CType(FontItalic.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(2).Value = Global.System.DBNull.Value
            End If
            If (FontUnderline.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(3).Value = CType(FontUnderline.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(3).Value = Global.System.DBNull.Value
            End If
            If (FontSize.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(4).Value = CType(FontSize.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(4).Value = Global.System.DBNull.Value
            End If
            If (ForeColor Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(5).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(5).Value = CType(ForeColor,String)
            End If
            If (BackColor Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(6).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(6).Value = CType(BackColor,String)
            End If
            If (BorderColor Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(7).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(7).Value = CType(BorderColor,String)
            End If
            If (BorderStyle Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(8).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(8).Value = CType(BorderStyle,String)
            End If
            If (BorderWidth.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(9).Value = CType(BorderWidth.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(9).Value = Global.System.DBNull.Value
            End If
            If (Height.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(10).Value = CType(Height.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(10).Value = Global.System.DBNull.Value
            End If
            If (Width.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(11).Value = CType(Width.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(11).Value = Global.System.DBNull.Value
            End If
            If (DissapearAfter.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(12).Value = CType(DissapearAfter.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(12).Value = Global.System.DBNull.Value
            End If
            If (BottomSeperatorImageURL Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(13).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(13).Value = CType(BottomSeperatorImageURL,String)
            End If
            If (TopSeperatorImageURL Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(14).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(14).Value = CType(TopSeperatorImageURL,String)
            End If
            If (PopOutImageURL Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(15).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(15).Value = CType(PopOutImageURL,String)
            End If
            If (EnableDefaultPopOutImage.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(16).Value = CType(EnableDefaultPopOutImage.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(16).Value = Global.System.DBNull.Value
            End If
            If (HorizontalOffSet.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(17).Value = CType(HorizontalOffSet.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(17).Value = Global.System.DBNull.Value
            End If
            If (VerticalOffSet.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(18).Value = CType(VerticalOffSet.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(18).Value = Global.System.DBNull.Value
            End If
            If (HoverStyleBackColor Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(19).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(19).Value = CType(HoverStyleBackColor,String)
            End If
            If (HoverStyleBorderColor Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(20).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(20).Value = CType(HoverStyleBorderColor,String)
            End If
            If (HoverStyleBorderStyle Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(21).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(21).Value = CType(HoverStyleBorderStyle,String)
            End If
            If (HoverStyleBorderWidth.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(22).Value = CType(HoverStyleBorderWidth.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(22).Value = Global.System.DBNull.Value
            End If
            If (HoverStyleFontName Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(23).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(23).Value = CType(HoverStyleFontName,String)
            End If
            If (HoverStyleFontBold.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(24).Value = CType(HoverStyleFontBold.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(24).Value = Global.System.DBNull.Value
            End If
            If (HoverStyleFontItalic.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(25).Value = CType(HoverStyleFontItalic.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(25).Value = Global.System.DBNull.Value
            End If
            If (HoverStyleFontUnderline.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(26).Value = CType(HoverStyleFontUnderline.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(26).Value = Global.System.DBNull.Value
            End If
            If (HoverStyleFontSize.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(27).Value = CType(HoverStyleFontSize.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(27).Value = Global.System.DBNull.Value
            End If
            If (HoverStyleForeColor Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(28).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(28).Value = CType(HoverStyleForeColor,String)
            End If
            If (HoverStyleHeight.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(29).Value = CType(HoverStyleHeight.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(29).Value = Global.System.DBNull.Value
            End If
            If (HoverStyleWidth.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(30).Value = CType(HoverStyleWidth.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(30).Value = Global.System.DBNull.Value
            End If
            If (MenuStyleBackColor Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(31).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(31).Value = CType(MenuStyleBackColor,String)
            End If
            If (MenuStyleBorderColor Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(32).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(32).Value = CType(MenuStyleBorderColor,String)
            End If
            If (MenuStyleBorderStyle Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(33).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(33).Value = CType(MenuStyleBorderStyle,String)
            End If
            If (MenuStyleBorderWidth.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(34).Value = CType(MenuStyleBorderWidth.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(34).Value = Global.System.DBNull.Value
            End If
            If (MenuStyleFontName Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(35).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(35).Value = CType(MenuStyleFontName,String)
            End If
            If (MenuStyleFontBold.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(36).Value = CType(MenuStyleFontBold.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(36).Value = Global.System.DBNull.Value
            End If
            If (MenuStyleFontItalic.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(37).Value = CType(MenuStyleFontItalic.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(37).Value = Global.System.DBNull.Value
            End If
            If (MenuStyleFontUnderline.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(38).Value = CType(MenuStyleFontUnderline.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(38).Value = Global.System.DBNull.Value
            End If
            If (MenuStyleFontSize.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(39).Value = CType(MenuStyleFontSize.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(39).Value = Global.System.DBNull.Value
            End If
            If (MenuStyleForeColor Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(40).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(40).Value = CType(MenuStyleForeColor,String)
            End If
            If (MenuStyleHeight.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(41).Value = CType(MenuStyleHeight.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(41).Value = Global.System.DBNull.Value
            End If
            If (MenuStyleWidth.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(42).Value = CType(MenuStyleWidth.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(42).Value = Global.System.DBNull.Value
            End If
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.InsertCommand.Connection.State
            If ((Me.Adapter.InsertCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.InsertCommand.Connection.Open
            End If
            Try 
                Dim returnValue As Integer = Me.Adapter.InsertCommand.ExecuteNonQuery
                Return returnValue
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.InsertCommand.Connection.Close
                End If
            End Try
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, true)>  _
        Public Overloads Overridable Function Update(ByVal FontName As String, ByVal FontBold As Global.System.Nullable(Of Boolean), ByVal FontItalic As Global.System.Nullable(Of Boolean), ByVal FontUnderline As Global.System.Nullable(Of Boolean), ByVal FontSize As Global.System.Nullable(Of Integer), ByVal ForeColor As String, ByVal BackColor As String, ByVal BorderColor As String, ByVal BorderStyle As String, ByVal BorderWidth As Global.System.Nullable(Of Integer), ByVal Height As Global.System.Nullable(Of Integer), ByVal Width As Global.System.Nullable(Of Integer), ByVal DissapearAfter As Global.System.Nullable(Of Integer), ByVal BottomSeperatorImageURL As String, ByVal TopSeperatorImageURL As String, ByVal PopOutImageURL As String, ByVal EnableDefaultPopOutImage As Global.System.Nullable(Of Boolean), ByVal HorizontalOffSet As Global.System.Nullable(Of Integer), ByVal VerticalOffSet As Global.System.Nullable(Of Integer), ByVal HoverStyleBackColor As String, ByVal HoverStyleBorderColor As String, ByVal HoverStyleBorderStyle As String, ByVal HoverStyleBorderWidth As Global.System.Nullable(Of Integer), ByVal HoverStyleFontName As String, ByVal HoverStyleFontBold As Global.System.Nullable(Of Boolean), ByVal HoverStyleFontItalic As Global.System.Nullable(Of Boolean), ByVal HoverStyleFontUnderline As Global.System.Nullable(Of Boolean), ByVal HoverStyleFontSize As Global.System.Nullable(Of Integer), ByVal HoverStyleForeColor As String, ByVal HoverStyleHeight As Global.System.Nullable(Of Integer), ByVal HoverStyleWidth As Global.System.Nullable(Of Integer), ByVal MenuStyleBackColor As String, ByVal MenuStyleBorderColor As String, ByVal MenuStyleBorderStyle As String, ByVal MenuStyleBorderWidth As Global.System.Nullable(Of Integer), ByVal MenuStyleFontName As String, ByVal MenuStyleFontBold As Global.System.Nullable(Of Boolean), ByVal MenuStyleFontItalic As Global.System.Nullable(Of Boolean), ByVal MenuStyleFontUnderline As Global.System.Nullable(Of Boolean), ByVal MenuStyleFontSize As Global.System.Nullable(Of Integer), ByVal MenuStyleForeColor As String, ByVal MenuStyleHeight As Global.System.Nullable(Of Integer), ByVal MenuStyleWidth As Global.System.Nullable(Of Integer), ByVal Original_ID As Integer, ByVal Original_FontName As String, ByVal Original_FontBold As Global.System.Nullable(Of Boolean), ByVal Original_FontItalic As Global.System.Nullable(Of Boolean), ByVal Original_FontUnderline As Global.System.Nullable(Of Boolean), ByVal Original_FontSize As Global.System.Nullable(Of Integer), ByVal Original_ForeColor As String, ByVal Original_BackColor As String, ByVal Original_BorderColor As String, ByVal Original_BorderStyle As String, ByVal Original_BorderWidth As Global.System.Nullable(Of Integer), ByVal Original_Height As Global.System.Nullable(Of Integer), ByVal Original_Width As Global.System.Nullable(Of Integer), ByVal Original_DissapearAfter As Global.System.Nullable(Of Integer), ByVal Original_EnableDefaultPopOutImage As Global.System.Nullable(Of Boolean), ByVal Original_HorizontalOffSet As Global.System.Nullable(Of Integer), ByVal Original_VerticalOffSet As Global.System.Nullable(Of Integer), ByVal Original_HoverStyleBackColor As String, ByVal Original_HoverStyleBorderColor As String, ByVal Original_HoverStyleBorderStyle As String, ByVal Original_HoverStyleBorderWidth As Global.System.Nullable(Of Integer), ByVal Original_HoverStyleFontName As String, ByVal Original_HoverStyleFontBold As Global.System.Nullable(Of Boolean), ByVal Original_HoverStyleFontItalic As Global.System.Nullable(Of Boolean), ByVal Original_HoverStyleFontUnderline As Global.System.Nullable(Of Boolean), ByVal Original_HoverStyleFontSize As Global.System.Nullable(Of Integer), ByVal Original_HoverStyleForeColor As String, ByVal Original_HoverStyleHeight As Global.System.Nullable(Of Integer), ByVal Original_HoverStyleWidth As Global.System.Nullable(Of Integer), ByVal Original_MenuStyleBackColor As String, ByVal Original_MenuStyleBorderColor As String, ByVal Original_MenuStyleBorderStyle As String, ByVal Original_MenuStyleBorderWidth As Global.System.Nullable(Of Integer), ByVal Original_MenuStyleFontName As String, ByVal Original_MenuStyleFontBold As Global.System.Nullable(Of Boolean), ByVal Original_MenuStyleFontItalic As Global.System.Nullable(Of Boolean), ByVal Original_MenuStyleFontUnderline As Global.System.Nullable(Of Boolean), ByVal Original_MenuStyleFontSize As Global.System.Nullable(Of Integer), ByVal Original_MenuStyleForeColor As String, ByVal Original_MenuStyleHeight As Global.System.Nullable(Of Integer), ByVal Original_MenuStyleWidth As Global.System.Nullable(Of Integer), ByVal ID As Integer) As Integer
            If (FontName Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(0).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(0).Value = CType(FontName,String)
            End If
            If (FontBold.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(1).Value = CType(FontBold.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(1).Value = Global.System.DBNull.Value
            End If
            If (FontItalic.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(2).Value = CType(FontItalic.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(2).Value = Global.System.DBNull.Value
            End If
            If (FontUnderline.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(3).Value = CType(FontUnderline.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(3).Value = Global.System.DBNull.Value
            End If
            If (FontSize.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(4).Value = CType(FontSize.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(4).Value = Global.System.DBNull.Value
            End If
            If (ForeColor Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(5).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(5).Value = CType(ForeColor,String)
            End If
            If (BackColor Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(6).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(6).Value = CType(BackColor,String)
            End If
            If (BorderColor Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(7).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(7).Value = CType(BorderColor,String)
            End If
            If (BorderStyle Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(8).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(8).Value = CType(BorderStyle,String)
            End If
            If (BorderWidth.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(9).Value = CType(BorderWidth.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(9).Value = Global.System.DBNull.Value
            End If
            If (Height.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(10).Value = CType(Height.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(10).Value = Global.System.DBNull.Value
            End If
            If (Width.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(11).Value = CType(Width.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(11).Value = Global.System.DBNull.Value
            End If
            If (DissapearAfter.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(12).Value = CType(DissapearAfter.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(12).Value = Global.System.DBNull.Value
            End If
            If (BottomSeperatorImageURL Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(13).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(13).Value = CType(BottomSeperatorImageURL,String)
            End If
            If (TopSeperatorImageURL Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(14).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(14).Value = CType(TopSeperatorImageURL,String)
            End If
            If (PopOutImageURL Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(15).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(15).Value = CType(PopOutImageURL,String)
            End If
            If (EnableDefaultPopOutImage.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(16).Value = CType(EnableDefaultPopOutImage.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(16).Value = Global.System.DBNull.Value
            End If
            If (HorizontalOffSet.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(17).Value = CType(HorizontalOffSet.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(17).Value = Global.System.DBNull.Value
            End If
            If (VerticalOffSet.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(18).Value = CType(VerticalOffSet.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(18).Value = Global.System.DBNull.Value
            End If
            If (HoverStyleBackColor Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(19).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(19).Value = CType(HoverStyleBackColor,String)
            End If
            If (HoverStyleBorderColor Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(20).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(20).Value = CType(HoverStyleBorderColor,String)
            End If
            If (HoverStyleBorderStyle Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(21).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(21).Value = CType(HoverStyleBorderStyle,String)
            End If
            If (HoverStyleBorderWidth.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(22).Value = CType(HoverStyleBorderWidth.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(22).Value = Global.System.DBNull.Value
            End If
            If (HoverStyleFontName Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(23).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(23).Value = CType(HoverStyleFontName,String)
            End If
            If (HoverStyleFontBold.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(24).Value = CType(HoverStyleFontBold.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(24).Value = Global.System.DBNull.Value
            End If
            If (HoverStyleFontItalic.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(25).Value = CType(HoverStyleFontItalic.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(25).Value = Global.System.DBNull.Value
            End If
            If (HoverStyleFontUnderline.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(26).Value = CType(HoverStyleFontUnderline.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(26).Value = Global.System.DBNull.Value
            End If
            If (HoverStyleFontSize.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(27).Value = CType(HoverStyleFontSize.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(27).Value = Global.System.DBNull.Value
            End If
            If (HoverStyleForeColor Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(28).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(28).Value = CType(HoverStyleForeColor,String)
            End If
            If (HoverStyleHeight.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(29).Value = CType(HoverStyleHeight.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(29).Value = Global.System.DBNull.Value
            End If
            If (HoverStyleWidth.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(30).Value = CType(HoverStyleWidth.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(30).Value = Global.System.DBNull.Value
            End If
            If (MenuStyleBackColor Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(31).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(31).Value = CType(MenuStyleBackColor,String)
            End If
            If (MenuStyleBorderColor Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(32).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(32).Value = CType(MenuStyleBorderColor,String)
            End If
            If (MenuStyleBorderStyle Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(33).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(33).Value = CType(MenuStyleBorderStyle,String)
            End If
            If (MenuStyleBorderWidth.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(34).Value = CType(MenuStyleBorderWidth.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(34).Value = Global.System.DBNull.Value
            End If
            If (MenuStyleFontName Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(35).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(35).Value = CType(MenuStyleFontName,String)
            End If
            If (MenuStyleFontBold.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(36).Value = CType(MenuStyleFontBold.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(36).Value = Global.System.DBNull.Value
            End If
            If (MenuStyleFontItalic.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(37).Value = CType(MenuStyleFontItalic.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(37).Value = Global.System.DBNull.Value
            End If
            If (MenuStyleFontUnderline.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(38).Value = CType(MenuStyleFontUnderline.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(38).Value = Global.System.DBNull.Value
            End If
            If (MenuStyleFontSize.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(39).Value = CType(MenuStyleFontSize.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(39).Value = Global.System.DBNull.Value
            End If
            If (MenuStyleForeColor Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(40).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(40).Value = CType(MenuStyleForeColor,String)
            End If
            If (MenuStyleHeight.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(41).Value = CType(MenuStyleHeight.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(41).Value = Global.System.DBNull.Value
            End If
            If (MenuStyleWidth.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(42).Value = CType(MenuStyleWidth.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(42).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(43).Value = CType(Original_ID,Integer)
            If (Original_FontName Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(44).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(45).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(44).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(45).Value = CType(Original_FontName,String)
            End If
            If (Original_FontBold.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(46).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(47).Value = CType(Original_FontBold.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(46).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(47).Value = Global.System.DBNull.Value
            End If
            If (Original_FontItalic.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(48).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(49).Value = CType(Original_FontItalic.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(48).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(49).Value = Global.System.DBNull.Value
            End If
            If (Original_FontUnderline.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(50).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(51).Value = CType(Original_FontUnderline.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(50).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(51).Value = Global.System.DBNull.Value
            End If
            If (Original_FontSize.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(52).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(53).Value = CType(Original_FontSize.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(52).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(53).Value = Global.System.DBNull.Value
            End If
            If (Original_ForeColor Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(54).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(55).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(54).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(55).Value = CType(Original_ForeColor,String)
            End If
            If (Original_BackColor Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(56).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(57).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(56).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(57).Value = CType(Original_BackColor,String)
            End If
            If (Original_BorderColor Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(58).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(59).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(58).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(59).Value = CType(Original_BorderColor,String)
            End If
            If (Original_BorderStyle Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(60).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(61).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(60).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(61).Value = CType(Original_BorderStyle,String)
            End If
            If (Original_BorderWidth.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(62).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(63).Value = CType(Original_BorderWidth.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(62).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(63).Value = Global.System.DBNull.Value
            End If
            If (Original_Height.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(64).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(65).Value = CType(Original_Height.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(64).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(65).Value = Global.System.DBNull.Value
            End If
            If (Original_Width.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(66).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(67).Value = CType(Original_Width.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(66).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(67).Value = Global.System.DBNull.Value
            End If
            If (Original_DissapearAfter.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(68).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(69).Value = CType(Original_DissapearAfter.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(68).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(69).Value = Global.System.DBNull.Value
            End If
            If (Original_EnableDefaultPopOutImage.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(70).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(71).Value = CType(Original_EnableDefaultPopOutImage.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(70).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(71).Value = Global.System.DBNull.Value
            End If
            If (Original_HorizontalOffSet.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(72).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(73).Value = CType(Original_HorizontalOffSet.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(72).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(73).Value = Global.System.DBNull.Value
            End If
            If (Original_VerticalOffSet.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(74).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(75).Value = CType(Original_VerticalOffSet.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(74).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(75).Value = Global.System.DBNull.Value
            End If
            If (Original_HoverStyleBackColor Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(76).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(77).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(76).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(77).Value = CType(Original_HoverStyleBackColor,String)
            End If
            If (Original_HoverStyleBorderColor Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(78).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(79).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(78).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(79).Value = CType(Original_HoverStyleBorderColor,String)
            End If
            If (Original_HoverStyleBorderStyle Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(80).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(81).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(80).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(81).Value = CType(Original_HoverStyleBorderStyle,String)
            End If
            If (Original_HoverStyleBorderWidth.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(82).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(83).Value = CType(Original_HoverStyleBorderWidth.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(82).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(83).Value = Global.System.DBNull.Value
            End If
            If (Original_HoverStyleFontName Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(84).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(85).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(84).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(85).Value = CType(Original_HoverStyleFontName,String)
            End If
            If (Original_HoverStyleFontBold.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(86).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(87).Value = CType(Original_HoverStyleFontBold.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(86).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(87).Value = Global.System.DBNull.Value
            End If
            If (Original_HoverStyleFontItalic.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(88).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(89).Value = CType(Original_HoverStyleFontItalic.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(88).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(89).Value = Global.System.DBNull.Value
            End If
            If (Original_HoverStyleFontUnderline.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(90).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(91).Value = CType(Original_HoverStyleFontUnderline.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(90).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(91).Value = Global.System.DBNull.Value
            End If
            If (Original_HoverStyleFontSize.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(92).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(93).Value = CType(Original_HoverStyleFontSize.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(92).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(93).Value = Global.System.DBNull.Value
            End If
            If (Original_HoverStyleForeColor Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(94).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(95).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(94).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(95).Value = CType(Original_HoverStyleForeColor,String)
            End If
            If (Original_HoverStyleHeight.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(96).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(97).Value = CType(Original_HoverStyleHeight.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(96).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(97).Value = Global.System.DBNull.Value
            End If
            If (Original_HoverStyleWidth.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(98).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(99).Value = CType(Original_HoverStyleWidth.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(98).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(99).Value = Global.System.DBNull.Value
            End If
            If (Original_MenuStyleBackColor Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(100).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(101).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(100).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(101).Value = CType(Original_MenuStyleBackColor,String)
            End If
            If (Original_MenuStyleBorderColor Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(102).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(103).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(102).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(103).Value = CType(Original_MenuStyleBorderColor,String)
            End If
            If (Original_MenuStyleBorderStyle Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(104).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(105).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(104).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(105).Value = CType(Original_MenuStyleBorderStyle,String)
            End If
            If (Original_MenuStyleBorderWidth.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(106).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(107).Value = CType(Original_MenuStyleBorderWidth.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(106).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(107).Value = Global.System.DBNull.Value
            End If
            If (Original_MenuStyleFontName Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(108).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(109).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(108).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(109).Value = CType(Original_MenuStyleFontName,String)
            End If
            If (Original_MenuStyleFontBold.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(110).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(111).Value = CType(Original_MenuStyleFontBold.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(110).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(111).Value = Global.System.DBNull.Value
            End If
            If (Original_MenuStyleFontItalic.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(112).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(113).Value = CType(Original_MenuStyleFontItalic.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(112).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(113).Value = Global.System.DBNull.Value
            End If
            If (Original_MenuStyleFontUnderline.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(114).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(115).Value = CType(Original_MenuStyleFontUnderline.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(114).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(115).Value = Global.System.DBNull.Value
            End If
            If (Original_MenuStyleFontSize.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(116).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(117).Value = CType(Original_MenuStyleFontSize.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(116).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(117).Value = Global.System.DBNull.Value
            End If
            If (Original_MenuStyleForeColor Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(118).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(119).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(118).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(119).Value = CType(Original_MenuStyleForeColor,String)
            End If
            If (Original_MenuStyleHeight.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(120).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(121).Value = CType(Original_MenuStyleHeight.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(120).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(121).Value = Global.System.DBNull.Value
            End If
            If (Original_MenuStyleWidth.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(122).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(123).Value = CType(Original_MenuStyleWidth.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(122).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(123).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(124).Value = CType(ID,Integer)
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.UpdateCommand.Connection.State
            If ((Me.Adapter.UpdateCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.UpdateCommand.Connection.Open
            End If
            Try 
                Dim returnValue As Integer = Me.Adapter.UpdateCommand.ExecuteNonQuery
                Return returnValue
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.UpdateCommand.Connection.Close
                End If
            End Try
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, true)>  _
        Public Overloads Overridable Function Update(ByVal FontName As String, ByVal FontBold As Global.System.Nullable(Of Boolean), ByVal FontItalic As Global.System.Nullable(Of Boolean), ByVal FontUnderline As Global.System.Nullable(Of Boolean), ByVal FontSize As Global.System.Nullable(Of Integer), ByVal ForeColor As String, ByVal BackColor As String, ByVal BorderColor As String, ByVal BorderStyle As String, ByVal BorderWidth As Global.System.Nullable(Of Integer), ByVal Height As Global.System.Nullable(Of Integer), ByVal Width As Global.System.Nullable(Of Integer), ByVal DissapearAfter As Global.System.Nullable(Of Integer), ByVal BottomSeperatorImageURL As String, ByVal TopSeperatorImageURL As String, ByVal PopOutImageURL As String, ByVal EnableDefaultPopOutImage As Global.System.Nullable(Of Boolean), ByVal HorizontalOffSet As Global.System.Nullable(Of Integer), ByVal VerticalOffSet As Global.System.Nullable(Of Integer), ByVal HoverStyleBackColor As String, ByVal HoverStyleBorderColor As String, ByVal HoverStyleBorderStyle As String, ByVal HoverStyleBorderWidth As Global.System.Nullable(Of Integer), ByVal HoverStyleFontName As String, ByVal HoverStyleFontBold As Global.System.Nullable(Of Boolean), ByVal HoverStyleFontItalic As Global.System.Nullable(Of Boolean), ByVal HoverStyleFontUnderline As Global.System.Nullable(Of Boolean), ByVal HoverStyleFontSize As Global.System.Nullable(Of Integer), ByVal HoverStyleForeColor As String, ByVal HoverStyleHeight As Global.System.Nullable(Of Integer), ByVal HoverStyleWidth As Global.System.Nullable(Of Integer), ByVal MenuStyleBackColor As String, ByVal MenuStyleBorderColor As String, ByVal MenuStyleBorderStyle As String, ByVal MenuStyleBorderWidth As Global.System.Nullable(Of Integer), ByVal MenuStyleFontName As String, ByVal MenuStyleFontBold As Global.System.Nullable(Of Boolean), ByVal MenuStyleFontItalic As Global.System.Nullable(Of Boolean), ByVal MenuStyleFontUnderline As Global.System.Nullable(Of Boolean), ByVal MenuStyleFontSize As Global.System.Nullable(Of Integer), ByVal MenuStyleForeColor As String, ByVal MenuStyleHeight As Global.System.Nullable(Of Integer), ByVal MenuStyleWidth As Global.System.Nullable(Of Integer), ByVal Original_ID As Integer, ByVal Original_FontName As String, ByVal Original_FontBold As Global.System.Nullable(Of Boolean), ByVal Original_FontItalic As Global.System.Nullable(Of Boolean), ByVal Original_FontUnderline As Global.System.Nullable(Of Boolean), ByVal Original_FontSize As Global.System.Nullable(Of Integer), ByVal Original_ForeColor As String, ByVal Original_BackColor As String, ByVal Original_BorderColor As String, ByVal Original_BorderStyle As String, ByVal Original_BorderWidth As Global.System.Nullable(Of Integer), ByVal Original_Height As Global.System.Nullable(Of Integer), ByVal Original_Width As Global.System.Nullable(Of Integer), ByVal Original_DissapearAfter As Global.System.Nullable(Of Integer), ByVal Original_EnableDefaultPopOutImage As Global.System.Nullable(Of Boolean), ByVal Original_HorizontalOffSet As Global.System.Nullable(Of Integer), ByVal Original_VerticalOffSet As Global.System.Nullable(Of Integer), ByVal Original_HoverStyleBackColor As String, ByVal Original_HoverStyleBorderColor As String, ByVal Original_HoverStyleBorderStyle As String, ByVal Original_HoverStyleBorderWidth As Global.System.Nullable(Of Integer), ByVal Original_HoverStyleFontName As String, ByVal Original_HoverStyleFontBold As Global.System.Nullable(Of Boolean), ByVal Original_HoverStyleFontItalic As Global.System.Nullable(Of Boolean), ByVal Original_HoverStyleFontUnderline As Global.System.Nullable(Of Boolean), ByVal Original_HoverStyleFontSize As Global.System.Nullable(Of Integer), ByVal Original_HoverStyleForeColor As String, ByVal Original_HoverStyleHeight As Global.System.Nullable(Of Integer), ByVal Original_HoverStyleWidth As Global.System.Nullable(Of Integer), ByVal Original_MenuStyleBackColor As String, ByVal Original_MenuStyleBorderColor As String, ByVal Original_MenuStyleBorderStyle As String, ByVal Original_MenuStyleBorderWidth As Global.System.Nullable(Of Integer), ByVal Original_MenuStyleFontName As String, ByVal Original_MenuStyleFontBold As Global.System.Nullable(Of Boolean), ByVal Original_MenuStyleFontItalic As Global.System.Nullable(Of Boolean), ByVal Original_MenuStyleFontUnderline As Global.System.Nullable(Of Boolean), ByVal Original_MenuStyleFontSize As Global.System.Nullable(Of Integer), ByVal Original_MenuStyleForeColor As String, ByVal Original_MenuStyleHeight As Global.System.Nullable(Of Integer), ByVal Original_MenuStyleWidth As Global.System.Nullable(Of Integer)) As Integer
            Return Me.Update(FontName, FontBold, FontItalic, FontUnderline, FontSize, ForeColor, BackColor, BorderColor, BorderStyle, BorderWidth, Height, Width, DissapearAfter, BottomSeperatorImageURL, TopSeperatorImageURL, PopOutImageURL, EnableDefaultPopOutImage, HorizontalOffSet, VerticalOffSet, HoverStyleBackColor, HoverStyleBorderColor, HoverStyleBorderStyle, HoverStyleBorderWidth, HoverStyleFontName, HoverStyleFontBold, HoverStyleFontItalic, HoverStyleFontUnderline, HoverStyleFontSize, HoverStyleForeColor, HoverStyleHeight, HoverStyleWidth, MenuStyleBackColor, MenuStyleBorderColor, MenuStyleBorderStyle, MenuStyleBorderWidth, MenuStyleFontName, MenuStyleFontBold, MenuStyleFontItalic, MenuStyleFontUnderline, MenuStyleFontSize, MenuStyleForeColor, MenuStyleHeight, MenuStyleWidth, Original_ID, Original_FontName, Original_FontBold, Original_FontItalic, Original_FontUnderline, Original_FontSize, Original_ForeColor, Original_BackColor, Original_BorderColor, Original_BorderStyle, Original_BorderWidth, Original_Height, Original_Width, Original_DissapearAfter, Original_EnableDefaultPopOutImage, Original_HorizontalOffSet, Original_VerticalOffSet, Original_HoverStyleBackColor, Original_HoverStyleBorderColor, Original_HoverStyleBorderStyle, Original_HoverStyleBorderWidth, Original_HoverStyleFontName, Original_HoverStyleFontBold, Original_HoverStyleFontItalic, Original_HoverStyleFontUnderline, Original_HoverStyleFontSize, Original_HoverStyleForeColor, Original_HoverStyleHeight, Original_HoverStyleWidth, Original_MenuStyleBackColor, Original_MenuStyleBorderColor, Original_MenuStyleBorderStyle, Original_MenuStyleBorderWidth, Original_MenuStyleFontName, Original_MenuStyleFontBold, Original_MenuStyleFontItalic, Original_MenuStyleFontUnderline, Original_MenuStyleFontSize, Original_MenuStyleForeColor, Original_MenuStyleHeight, Original_MenuStyleWidth, Original_ID)
        End Function
    End Class
    
End Namespace
