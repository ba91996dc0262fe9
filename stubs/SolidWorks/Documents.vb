' Stand-in for the CAD host's interop (not the real product): the document kinds as interfaces (ModelDoc,
' ModelDoc2, PartDoc, AssemblyDoc, DrawingDoc) with ONE document class behind them, SwDocument, working on a
' CadFile (CadFile.vb). Saves write the file asked for; exports write a text saying what was exported.
Imports System.IO
Imports System.Runtime.InteropServices
Imports SolidWorks.Interop.swconst

Namespace SolidWorks.Interop.sldworks

    Public Interface ModelDoc
        Function GetPathName() As String
        Function GetTitle() As String
        Function [GetType]() As Integer
        ReadOnly Property Extension As ModelDocExtension
        Function GetActiveConfiguration() As Object
        Function GetConfigurationByName(ByVal Name As String) As Object
        Function ShowConfiguration2(ByVal ConfigurationName As String) As Boolean
        Function GetConfigurationNames() As Object
        Function GetConfigurationCount() As Integer
        ReadOnly Property ConfigurationManager As ConfigurationManager
        Function DeleteConfiguration2(ByVal ConfigurationName As String) As Boolean
        Function EditRebuild3() As Boolean
        Function ForceRebuild3(ByVal TopOnly As Boolean) As Boolean
        Sub ForceRebuild2(ByVal TopOnly As Boolean)
        Sub ViewZoomtofit2()
        Function SaveAs(ByVal NewName As String, Optional ByVal Version As Integer = 0, Optional ByVal Options As Integer = 0, Optional ByVal ExportData As Object = Nothing, Optional ByRef Errors As Integer = 0, Optional ByRef Warnings As Integer = 0) As Boolean
        Function Save3(ByVal Options As Integer, ByRef Errors As Integer, ByRef Warnings As Integer) As Boolean
        Function Parameter(ByVal Name As String) As Object
        ReadOnly Property FeatureManager As FeatureManager
        ReadOnly Property SketchManager As SketchManager
        ReadOnly Property SelectionManager As Object
        Function FirstFeature() As Object
        Function GetUserPreferenceDoubleValue(ByVal UserPreferenceValue As Integer) As Double
        Function SetUserPreferenceDoubleValue(ByVal UserPreferenceValue As Integer, ByVal Value As Double) As Boolean
        Function GetModelViewNames() As Object
        Sub ShowNamedView2(ByVal VName As String, ByVal ViewId As Integer)
        Sub ToolsMassProps()
        Property Printer As String
        ReadOnly Property PageSetup As PageSetup
        Function InsertFamilyTableEdit() As Boolean
        Sub CloseFamilyTable()
        Function GetSheetNames() As Object
        Function GetCurrentSheet() As Object
        Sub EditSheet()
        Sub EditTemplate()
    End Interface

    Public Interface ModelDoc2
        Inherits ModelDoc
    End Interface

    Public Interface IModelDoc2
        Inherits ModelDoc2
    End Interface

    Public Interface PartDoc
        Function GetBodies2(ByVal BodyType As Integer, ByVal BVisibleOnly As Boolean) As Object
        Function IsWeldment() As Boolean
        Function GetMaterialPropertyName2(ByVal ConfigName As String, ByRef Database As String) As String
        Function GetPartBox(ByVal BoolAbsolute As Boolean) As Object
        Function ExportToDWG2(ByVal FilePath As String, ByVal ModelName As String, ByVal Action As Integer, ByVal ExportToSingleFile As Boolean, ByVal Alignment As Object, ByVal IsXDirFlipped As Boolean, ByVal IsYDirFlipped As Boolean, ByVal SheetMetalOptions As Integer, ByVal Views As Object) As Boolean
    End Interface

    Public Interface AssemblyDoc
        Function GetComponents(ByVal ToplevelOnly As Boolean) As Object
        Function ResolveAllLightWeightComponents(ByVal WarnUser As Boolean) As Integer
        Sub FixComponent()
        Sub UnfixComponent()
        Function DissolveSubAssembly() As Boolean
        Function GetBox(ByVal Options As Integer) As Object
        Function ReplaceComponents(ByVal FileName As String, ByVal ConfigName As String, ByVal ReplaceAllInstance As Boolean, ByVal ReAttachMates As Boolean) As Boolean
        Sub ForceRebuild2(ByVal TopOnly As Boolean)
    End Interface

    Public Interface DrawingDoc
        Function GetCurrentSheet() As Object
        Function ActivateSheet(ByVal Name As String) As Boolean
        Function GetSheetNames() As Object
        Function GetSheetCount() As Integer
        Function GetFirstView() As Object
        Function Sheet(ByVal Name As String) As Sheet
        Sub EditSheet()
        Sub EditTemplate()
        Function SetupSheet5(ByVal Name As String, ByVal PaperSize As Integer, ByVal TemplateIn As Integer, ByVal Scale1 As Double, ByVal Scale2 As Double, ByVal FirstAngle As Boolean, ByVal TemplateName As String, ByVal Width As Double, ByVal Height As Double, ByVal PropertyViewName As String, ByVal RemoveModifiedNotes As Boolean) As Boolean
        Function Create3rdAngleViews2(ByVal ModelName As String) As Boolean
        Function FirstFeature() As Object
        Function CreateDrawViewFromModelView3(ByVal ModelName As String, ByVal ViewName As String, ByVal LocX As Double, ByVal LocY As Double, ByVal LocZ As Double) As View
    End Interface

    ''' <summary>The one document class behind ModelDoc2, PartDoc, AssemblyDoc and DrawingDoc.</summary>
    <ComVisible(True)>
    Public Class SwDocument
        Implements ModelDoc2, IModelDoc2, PartDoc, AssemblyDoc, DrawingDoc

        Friend ReadOnly App As SldWorks
        Public ReadOnly Data As CadFile
        Friend Title As String = ""
        Public Visible As Boolean = True
        Public [ReadOnly] As Boolean
        Friend ToolboxFlag As Boolean
        Friend ReadOnly Owners As New HashSet(Of SwDocument)   ' documents this one is loaded for (hidden)
        Friend ReadOnly TextFormats As New Dictionary(Of Integer, TextFormat)
        Private currentSheet As String = ""
        Private ReadOnly prefDouble As New Dictionary(Of Integer, Double)
        Friend ReadOnly PrefInt As New Dictionary(Of Integer, Integer) From {{259, 2}, {260, 4}, {263, 0}}
        Private ext As ModelDocExtension

        Friend Sub New(ByVal app As SldWorks, ByVal data As CadFile)
            Me.App = app
            Me.Data = data
            If data.Sheets.Count > 0 Then currentSheet = data.Sheets(0).Name
        End Sub

        Friend Function ActiveConfig() As CadConfigData
            Return Data.Config("")
        End Function

        Public Function GetPathName() As String Implements ModelDoc.GetPathName
            Return Data.Path
        End Function

        Public Function GetTitle() As String Implements ModelDoc.GetTitle
            Return If(Data.Path = "", Title, Path.GetFileName(Data.Path))
        End Function

        Public Shadows Function [GetType]() As Integer Implements ModelDoc.GetType
            Return Data.Type
        End Function

        Public ReadOnly Property Extension As ModelDocExtension Implements ModelDoc.Extension
            Get
                If ext Is Nothing Then ext = New ModelDocExtension(Me)
                Return ext
            End Get
        End Property

        Public Function GetActiveConfiguration() As Object Implements ModelDoc.GetActiveConfiguration
            Dim c = ActiveConfig()
            Return If(c Is Nothing, Nothing, New Configuration(Me, c))
        End Function

        Public Function GetConfigurationByName(ByVal Name As String) As Object Implements ModelDoc.GetConfigurationByName
            If String.IsNullOrEmpty(Name) Then Return Nothing
            Dim c = Data.Config(Name)
            Return If(c Is Nothing, Nothing, New Configuration(Me, c))
        End Function

        Public Function ShowConfiguration2(ByVal ConfigurationName As String) As Boolean Implements ModelDoc.ShowConfiguration2
            If String.IsNullOrEmpty(ConfigurationName) Then Return False
            Dim c = Data.Config(ConfigurationName)
            If c Is Nothing Then Return False
            Data.Active = c.Name
            Return True
        End Function

        Public Function GetConfigurationNames() As Object Implements ModelDoc.GetConfigurationNames
            If Data.Configs.Count = 0 Then Return Nothing
            Return Data.Configs.Select(Function(c) c.Name).ToArray()
        End Function

        Public Function GetConfigurationCount() As Integer Implements ModelDoc.GetConfigurationCount
            Return Data.Configs.Count
        End Function

        Public ReadOnly Property ConfigurationManager As ConfigurationManager Implements ModelDoc.ConfigurationManager
            Get
                Return New ConfigurationManager(Me)
            End Get
        End Property

        Public Function DeleteConfiguration2(ByVal ConfigurationName As String) As Boolean Implements ModelDoc.DeleteConfiguration2
            Dim c = Data.Config(ConfigurationName)
            If c Is Nothing OrElse c.Name = Data.Active Then Return False
            Data.Configs.Remove(c)
            Return True
        End Function

        ''' <summary>
        ''' In this stub no rebuild happens and the result is always True, whereas the host rebuilds
        ''' the model and can report failure.
        ''' </summary>
        Public Function EditRebuild3() As Boolean Implements ModelDoc.EditRebuild3
            Return True
        End Function

        ''' <summary>
        ''' The stub only returns True; TopOnly is ignored and nothing is rebuilt, unlike the host,
        ''' which regenerates the model or only its top level.
        ''' </summary>
        Public Function ForceRebuild3(ByVal TopOnly As Boolean) As Boolean Implements ModelDoc.ForceRebuild3
            Return True
        End Function

        ''' <summary>
        ''' An empty body here, while the host forces a rebuild of the model.
        ''' </summary>
        Public Sub ForceRebuild2(ByVal TopOnly As Boolean) Implements ModelDoc.ForceRebuild2, AssemblyDoc.ForceRebuild2
        End Sub

        ''' <summary>
        ''' An empty body in this stub; the host zooms the active view to fit the model.
        ''' </summary>
        Public Sub ViewZoomtofit2() Implements ModelDoc.ViewZoomtofit2
        End Sub

        ''' <summary>SaveAs in the document's own kind writes the document (a copy with swSaveAsOptions_Copy);
        ''' any other extension is an export (see Export).</summary>
        Public Function SaveAs(ByVal NewName As String, Optional ByVal Version As Integer = 0, Optional ByVal Options As Integer = 0, Optional ByVal ExportData As Object = Nothing, Optional ByRef Errors As Integer = 0, Optional ByRef Warnings As Integer = 0) As Boolean Implements ModelDoc.SaveAs
            Errors = 0 : Warnings = 0
            If String.IsNullOrEmpty(NewName) Then Errors = 1 : Return False
            Try
                NewName = CadFile.HostPath(NewName)
                If CadFile.TypeOfExtension(NewName) = Data.Type Then
                    Data.Save(NewName)
                    If (Options And swSaveAsOptions_e.swSaveAsOptions_Copy) = 0 Then Data.Path = NewName
                    Return True
                End If
                Return Export(NewName, ExportData)
            Catch ex As Exception
                Errors = 1
                Return False
            End Try
        End Function

        ''' <summary>Writes an exported file: a drawing exports the sheets the export data names (PDF), all its sheets
        ''' for PDF/other formats, or the current sheet for DXF/DWG (all sheets when preference 253 is 1); a model
        ''' exports its active configuration.</summary>
        Friend Function Export(ByVal target As String, ByVal exportData As Object) As Boolean
            Dim fmt = Path.GetExtension(target).TrimStart("."c).ToUpperInvariant()
            If fmt = "" Then Return False
            Dim sheets As IEnumerable(Of String) = Nothing
            Dim cfg As String = ""
            If Data.Type = 3 Then
                Dim pdf = TryCast(exportData, ExportPdfData)
                If pdf IsNot Nothing AndAlso pdf.Which = swExportDataSheetsToExport_e.swExportData_ExportSpecifiedSheets Then
                    sheets = pdf.Sheets
                ElseIf (fmt = "DXF" OrElse fmt = "DWG") AndAlso App.GetUserPreferenceIntegerValue(253) <> 1 Then
                    sheets = {currentSheet}
                ElseIf pdf IsNot Nothing AndAlso pdf.Which = swExportDataSheetsToExport_e.swExportData_ExportCurrentSheet Then
                    sheets = {currentSheet}
                Else
                    sheets = Data.Sheets.Select(Function(s) s.Name).ToArray()
                End If
            Else
                cfg = Data.Active
                Dim pdf = TryCast(exportData, ExportPdfData)
                If fmt = "PDF" AndAlso pdf IsNot Nothing AndAlso pdf.ExportAs3D Then fmt = "PDF 3D"
            End If
            If sheets IsNot Nothing Then
                sheets = sheets.Select(Function(n) n & String.Concat(If(Data.Sheet(n)?.Pictures, New List(Of CadPictureData)).Select(Function(p) vbCrLf & "picture " & p.ToString()))).ToArray()
            End If
            CadFile.WriteExport(target, fmt, If(Data.Path = "", GetTitle(), Data.Path), cfg, sheets)
            Return True
        End Function

        Public Function Save3(ByVal Options As Integer, ByRef Errors As Integer, ByRef Warnings As Integer) As Boolean Implements ModelDoc.Save3
            Errors = 0 : Warnings = 0
            If Data.Path = "" OrElse [ReadOnly] Then Errors = 1 : Return False
            Data.Save(Data.Path)
            Return True
        End Function

        Public Function Parameter(ByVal Name As String) As Object Implements ModelDoc.Parameter
            For Each c In Data.Configs
                If CadFile.GetProp(c.Dims, Name) IsNot Nothing Then Return New Dimension(Me, Name)
            Next
            Return Nothing
        End Function

        Public ReadOnly Property FeatureManager As FeatureManager Implements ModelDoc.FeatureManager
            Get
                Return New FeatureManager(Me)
            End Get
        End Property

        Public ReadOnly Property SketchManager As SketchManager Implements ModelDoc.SketchManager
            Get
                Return New SketchManager(Me)
            End Get
        End Property

        Private selMgr As SelectionMgr
        Public ReadOnly Property SelectionManager As Object Implements ModelDoc.SelectionManager
            Get
                If selMgr Is Nothing Then selMgr = New SelectionMgr()
                Return selMgr
            End Get
        End Property

        ''' <summary>The feature tree the code walks: a solid body folder (one cut-list folder per body), and for a
        ''' sheet-metal configuration the SheetMetal (its thickness) and FlatPattern features.</summary>
        Public Function FirstFeature() As Object Implements ModelDoc.FirstFeature, DrawingDoc.FirstFeature
            Dim c = ActiveConfig()
            Dim list As New List(Of Feature)
            If c IsNot Nothing AndAlso Data.Type = 1 Then
                Dim folder As New Feature("Solid Bodies", "SolidBodyFolder") With {.Definition = New BodyFolder(c.Bodies.Select(Function(b) New Body2(b, c)).ToList())}
                For Each b In c.Bodies
                    folder.Subs.Add(New Feature(b, "CutListFolder") With {.Definition = New BodyFolder(New List(Of Body2) From {New Body2(b, c)})})
                Next
                list.Add(folder)
                If c.Thickness > 0 Then
                    list.Add(New Feature("Sheet-Metal", "SheetMetal") With {.Definition = New SheetMetalFeatureData With {.Thickness = c.Thickness}})
                    list.Add(New Feature("Flat-Pattern", "FlatPattern"))
                End If
            End If
            For Each s In Data.Sheets
                For Each b In s.Boms
                    list.Add(New Feature("Bill of Materials" & (list.Count + 1), "BomFeat") With {.Definition = New BomFeature(Me, b)})
                Next
            Next
            Feature.Chain(list)
            Return If(list.Count = 0, Nothing, list(0))
        End Function

        ''' <summary>Document preference 7 is the density (kg/m3): setting it sets the active configuration's
        ''' density and so its mass (density x volume).</summary>
        Public Function GetUserPreferenceDoubleValue(ByVal UserPreferenceValue As Integer) As Double Implements ModelDoc.GetUserPreferenceDoubleValue
            If UserPreferenceValue = 7 AndAlso ActiveConfig() IsNot Nothing Then Return MassProperty.DensityOf(ActiveConfig())
            Dim v As Double
            prefDouble.TryGetValue(UserPreferenceValue, v)
            Return v
        End Function

        Public Function SetUserPreferenceDoubleValue(ByVal UserPreferenceValue As Integer, ByVal Value As Double) As Boolean Implements ModelDoc.SetUserPreferenceDoubleValue
            If UserPreferenceValue = 7 AndAlso ActiveConfig() IsNot Nothing Then
                Dim c = ActiveConfig()
                c.Density = Value
                If c.Volume > 0 Then c.Mass = Value * c.Volume
                Return True
            End If
            prefDouble(UserPreferenceValue) = Value
            Return True
        End Function

        ''' <summary>
        ''' A fixed list of the standard orientations, whatever the document holds; the host also
        ''' returns the document's own named views.
        ''' </summary>
        Public Function GetModelViewNames() As Object Implements ModelDoc.GetModelViewNames
            Return New String() {"*Front", "*Back", "*Left", "*Right", "*Top", "*Bottom", "*Normal To", "*Isometric", "*Trimetric", "*Dimetric"}
        End Function

        ''' <summary>
        ''' An empty body; the host turns the view to the named orientation.
        ''' </summary>
        Public Sub ShowNamedView2(ByVal VName As String, ByVal ViewId As Integer) Implements ModelDoc.ShowNamedView2
        End Sub

        Public Sub ToolsMassProps() Implements ModelDoc.ToolsMassProps
        End Sub

        Public Property Printer As String = "" Implements ModelDoc.Printer

        Private pageSetupValue As PageSetup
        Public ReadOnly Property PageSetup As PageSetup Implements ModelDoc.PageSetup
            Get
                If pageSetupValue Is Nothing Then pageSetupValue = New PageSetup()
                Return pageSetupValue
            End Get
        End Property

        Private tableBook As Object   ' the design table while it is open in the spreadsheet

        ''' <summary>Opens the design table ("cell" lines) as a workbook of the running spreadsheet (ProgId Excel.Application).</summary>
        Public Function InsertFamilyTableEdit() As Boolean Implements ModelDoc.InsertFamilyTableEdit
            If Data.Type = 3 Then Return False
            Try
                tableBook = CreateObject("Excel.Application").Workbooks.Add()
            Catch ex As Exception
                Return False
            End Try
            For Each c In Data.Table : tableBook.ActiveSheet.Range(c(0)).Value = c(1) : Next
            Return True
        End Function

        ''' <summary>Takes the workbook's cells back into the design table and closes the workbook.</summary>
        Public Sub CloseFamilyTable() Implements ModelDoc.CloseFamilyTable
            If tableBook Is Nothing Then Return
            Data.Table.Clear()
            For Each k In tableBook.ActiveSheet.Values.Keys
                CadFile.SetProp(Data.Table, ChrW(64 + CInt(k.Item2)) & CStr(k.Item1), CStr(tableBook.ActiveSheet.Values(k)))
            Next
            tableBook.Close() : tableBook = Nothing
        End Sub

        ' ---- PartDoc ----
        Public Function GetBodies2(ByVal BodyType As Integer, ByVal BVisibleOnly As Boolean) As Object Implements PartDoc.GetBodies2
            Dim c = ActiveConfig()
            If c Is Nothing OrElse c.Bodies.Count = 0 Then Return Nothing
            Return c.Bodies.Select(Function(b) CObj(New Body2(b, c))).ToArray()
        End Function

        ''' <summary>
        ''' Decided here from the active configuration alone: more than one body and no sheet-metal
        ''' thickness. The host instead reports whether the part has weldment features.
        ''' </summary>
        Public Function IsWeldment() As Boolean Implements PartDoc.IsWeldment
            Return ActiveConfig() IsNot Nothing AndAlso ActiveConfig().Bodies.Count > 1 AndAlso ActiveConfig().Thickness = 0
        End Function

        ''' <summary>
        ''' Database is a fixed name here whenever a material is set, whereas the host returns the
        ''' database the material actually came from.
        ''' </summary>
        Public Function GetMaterialPropertyName2(ByVal ConfigName As String, ByRef Database As String) As String Implements PartDoc.GetMaterialPropertyName2
            Dim c = Data.Config(ConfigName)
            Database = If(c Is Nothing OrElse c.Material = "", "", "Materials")
            Return If(c Is Nothing, "", c.Material)
        End Function

        ''' <summary>The flat pattern of a sheet-metal part: writes the DXF/DWG file naming the part, its configuration
        ''' and thickness and the option bits.</summary>
        Public Function ExportToDWG2(ByVal FilePath As String, ByVal ModelName As String, ByVal Action As Integer, ByVal ExportToSingleFile As Boolean, ByVal Alignment As Object, ByVal IsXDirFlipped As Boolean, ByVal IsYDirFlipped As Boolean, ByVal SheetMetalOptions As Integer, ByVal Views As Object) As Boolean Implements PartDoc.ExportToDWG2
            Dim c = ActiveConfig()
            If Data.Type <> 1 OrElse c Is Nothing Then Return False
            If Action = swExportToDWG_e.swExportToDWG_ExportSheetMetal AndAlso c.Thickness <= 0 Then Return False
            Dim fmt = Path.GetExtension(FilePath).TrimStart("."c).ToUpperInvariant()
            ' Alignment, the two flip flags and Views are ignored, and no geometry is written; the
            ' host uses them to place and orient the flat pattern it exports.
            CadFile.WriteExport(FilePath, fmt & " flat pattern", If(ModelName = "", Data.Path, ModelName), c.Name, Nothing,
                                "thickness " & CadFile.Str(c.Thickness) & vbCrLf & "options " & SheetMetalOptions)
            Return True
        End Function

        ''' <summary>The active configuration's box (m): 0,0,0 to its "size".</summary>
        Public Function GetPartBox(ByVal BoolAbsolute As Boolean) As Object Implements PartDoc.GetPartBox
            Dim c = ActiveConfig()
            ' BoolAbsolute is ignored and the box always starts at the origin, ending at the
            ' configuration's size; the host returns the real bounding-box corners. With no active
            ' configuration this line throws.
            Return New Double() {0, 0, 0, c.Size(0), c.Size(1), c.Size(2)}
        End Function

        ''' <summary>
        ''' Options is ignored and the part box of the active configuration is returned; the host
        ''' computes the assembly's own bounding box.
        ''' </summary>
        Public Function GetBox(ByVal Options As Integer) As Object Implements AssemblyDoc.GetBox
            Return GetPartBox(True)
        End Function

        ''' <summary>The selected components (or all instances of their file) now use FileName.</summary>
        Public Function ReplaceComponents(ByVal FileName As String, ByVal ConfigName As String, ByVal ReplaceAllInstance As Boolean, ByVal ReAttachMates As Boolean) As Boolean Implements AssemblyDoc.ReplaceComponents
            Dim sel = DirectCast(SelectionManager, SelectionMgr).Items.OfType(Of Component2)().ToList()
            If sel.Count = 0 Then Return False
            For Each k In sel
                Dim old = k.Data.File
                For Each d In If(ReplaceAllInstance, k.Assembly.ActiveConfig().Components.Where(Function(x) x.File = old).ToList(), New List(Of CadComponentData) From {k.Data})
                    d.File = FileName : d.Config = ConfigName
                Next
            Next
            Return True
        End Function

        ' ---- AssemblyDoc ----
        Friend Function TopComponents() As List(Of Component2)
            Return Component2.ChildrenOf(Me, ActiveConfig(), Nothing)
        End Function

        Public Function GetComponents(ByVal ToplevelOnly As Boolean) As Object Implements AssemblyDoc.GetComponents
            If Data.Type <> 2 Then Return Nothing
            Dim all As New List(Of Object)
            Dim walk As Action(Of List(Of Component2)) = Sub(l)
                                                             For Each k In l
                                                                 all.Add(k)
                                                                 If Not ToplevelOnly Then walk(k.Kids())
                                                             Next
                                                         End Sub
            walk(TopComponents())
            Return all.ToArray()
        End Function

        ''' <summary>
        ''' Nothing is resolved and 0 is always returned; the host resolves the lightweight
        ''' components.
        ''' </summary>
        Public Function ResolveAllLightWeightComponents(ByVal WarnUser As Boolean) As Integer Implements AssemblyDoc.ResolveAllLightWeightComponents
            Return 0
        End Function

        ''' <summary>Fixes (or frees) the selected components in place.</summary>
        Public Sub FixComponent() Implements AssemblyDoc.FixComponent
            For Each c In DirectCast(SelectionManager, SelectionMgr).Items.OfType(Of Component2)() : c.Data.Fixed = True : Next
        End Sub

        Public Sub UnfixComponent() Implements AssemblyDoc.UnfixComponent
            For Each c In DirectCast(SelectionManager, SelectionMgr).Items.OfType(Of Component2)() : c.Data.Fixed = False : Next
        End Sub

        ''' <summary>
        ''' Always False, with no change; the host dissolves the selected subassembly into its
        ''' parent.
        ''' </summary>
        Public Function DissolveSubAssembly() As Boolean Implements AssemblyDoc.DissolveSubAssembly
            Return False
        End Function

        ' ---- DrawingDoc ----
        Public Function GetCurrentSheet() As Object Implements DrawingDoc.GetCurrentSheet, ModelDoc.GetCurrentSheet
            Return Sheet(currentSheet)
        End Function

        Public Function ActivateSheet(ByVal Name As String) As Boolean Implements DrawingDoc.ActivateSheet
            Dim s = Data.Sheet(Name)
            If s Is Nothing Then Return False
            currentSheet = s.Name
            Return True
        End Function

        Public Function GetSheetNames() As Object Implements DrawingDoc.GetSheetNames, ModelDoc.GetSheetNames
            If Data.Sheets.Count = 0 Then Return Nothing
            Return Data.Sheets.Select(Function(s) s.Name).ToArray()
        End Function

        Public Function GetSheetCount() As Integer Implements DrawingDoc.GetSheetCount
            Return Data.Sheets.Count
        End Function

        ''' <summary>As in the host, the first "view" is the current sheet itself; GetNextView goes on to its views.</summary>
        Public Function GetFirstView() As Object Implements DrawingDoc.GetFirstView
            Dim s = Data.Sheet(currentSheet)
            If s Is Nothing Then Return Nothing
            Return New View(Me, s, -1)
        End Function

        Public Function Sheet(ByVal Name As String) As Sheet Implements DrawingDoc.Sheet
            Dim s = Data.Sheet(Name)
            Return If(s Is Nothing, Nothing, New Sheet(Me, s))
        End Function

        Friend EditingTemplate As Boolean
        Public Sub EditSheet() Implements DrawingDoc.EditSheet, ModelDoc.EditSheet
            EditingTemplate = False
        End Sub

        Public Sub EditTemplate() Implements DrawingDoc.EditTemplate, ModelDoc.EditTemplate
            EditingTemplate = True
        End Sub

        ''' <summary>
        ''' Only the paper size and the template name are stored; the scales, projection, width,
        ''' height and the other arguments are ignored, unlike the host, which applies them to the
        ''' sheet.
        ''' </summary>
        Public Function SetupSheet5(ByVal Name As String, ByVal PaperSize As Integer, ByVal TemplateIn As Integer, ByVal Scale1 As Double, ByVal Scale2 As Double, ByVal FirstAngle As Boolean, ByVal TemplateName As String, ByVal Width As Double, ByVal Height As Double, ByVal PropertyViewName As String, ByVal RemoveModifiedNotes As Boolean) As Boolean Implements DrawingDoc.SetupSheet5
            Dim s = Data.Sheet(Name)
            If s Is Nothing Then Return False
            s.Paper = PaperSize
            If Not String.IsNullOrEmpty(TemplateName) Then s.Format = TemplateName
            Return True
        End Function

        Public Function CreateDrawViewFromModelView3(ByVal ModelName As String, ByVal ViewName As String, ByVal LocX As Double, ByVal LocY As Double, ByVal LocZ As Double) As View Implements DrawingDoc.CreateDrawViewFromModelView3
            Dim s = Data.Sheet(currentSheet)
            If s Is Nothing OrElse Not File.Exists(CadFile.HostPath(ModelName)) Then Return Nothing
            Dim m = App.Load(ModelName, 0, Me)
            s.Views.Add(New CadViewData With {.Name = "Drawing View" & (s.Views.Count + 1), .Model = ModelName, .Config = If(m Is Nothing, "", m.Data.Active), .Orientation = ViewName})
            Dim v As New View(Me, s, s.Views.Count - 1)
            v.Position = New Double() {LocX, LocY}
            Return v
        End Function

        ''' <summary>Front, top and right views of the model on the current sheet.</summary>
        Public Function Create3rdAngleViews2(ByVal ModelName As String) As Boolean Implements DrawingDoc.Create3rdAngleViews2
            Dim s = Data.Sheet(currentSheet)
            If s Is Nothing OrElse Not File.Exists(CadFile.HostPath(ModelName)) Then Return False
            Dim m = App.Load(ModelName, 0, Me)
            Dim cfg = If(m Is Nothing, "", m.Data.Active)
            ' The three views added here differ only in their numbered names and carry no
            ' orientation, unlike the host, which creates distinct Front, Top and Right
            ' projections.
            For Each n In {"Front", "Top", "Right"}
                s.Views.Add(New CadViewData With {.Name = "Drawing View" & (s.Views.Count + 1), .Model = ModelName, .Config = cfg})
            Next
            Return True
        End Function
    End Class

End Namespace
