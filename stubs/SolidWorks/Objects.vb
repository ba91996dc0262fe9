' Stand-in for the CAD host's interop (not the real product): configurations, components, custom properties,
' sheets, views, features, mass, dimensions, export data and Pack and Go, all working on the document model.
Imports System.IO
Imports SolidWorks.Interop.swconst

Namespace SolidWorks.Interop.sldworks

    Public Class Configuration
        Friend ReadOnly Doc As SwDocument
        Friend ReadOnly Data As CadConfigData

        Friend Sub New(ByVal doc As SwDocument, ByVal data As CadConfigData)
            Me.Doc = doc
            Me.Data = data
        End Sub

        Public Property Name As String
            Get
                Return Data.Name
            End Get
            Set(value As String)
                If Doc.Data.Active = Data.Name Then Doc.Data.Active = value
                For Each c In Doc.Data.Configs
                    If c.Parent = Data.Name Then c.Parent = value
                Next
                Data.Name = value
            End Set
        End Property

        ''' <summary>
        ''' Description and AlternateName are held only on this wrapper object, not in the
        ''' configuration data, so another Configuration object for the same configuration starts
        ''' blank; in SOLIDWORKS these values belong to the configuration and are saved with the
        ''' document.
        ''' </summary>
        Public Property Description As String = ""
        Public Property AlternateName As String = ""
        Public Property BOMPartNoSource As Integer
            Get
                Return Data.PartNoSource
            End Get
            Set(value As Integer)
                Data.PartNoSource = value
            End Set
        End Property

        ''' <summary>
        ''' Select always returns True in this stub and marks nothing as selected, unlike
        ''' SOLIDWORKS, where it selects the configuration and can return False.
        ''' </summary>
        Public Function [Select](ByVal Append As Boolean) As Boolean
            Return True
        End Function

        Public Function IsDerived() As Boolean
            Return Data.Parent <> ""
        End Function

        Public Function GetParent() As Object
            If Data.Parent = "" Then Return Nothing
            Return Doc.GetConfigurationByName(Data.Parent)
        End Function

        Public Function GetChildren() As Object
            Dim l = Doc.Data.Configs.Where(Function(c) c.Parent = Data.Name).Select(Function(c) CObj(New Configuration(Doc, c))).ToArray()
            Return If(l.Length = 0, Nothing, l)
        End Function

        Public Function GetChildrenCount() As Integer
            Return Doc.Data.Configs.Where(Function(c) c.Parent = Data.Name).Count()
        End Function

        ''' <summary>The assembly's root component: its children are the top-level components of this configuration.</summary>
        Public Function GetRootComponent3(ByVal Resolve As Boolean) As Object
            If Doc.Data.Type <> 2 Then Return Nothing
            Return New Component2(Doc, Doc, Nothing, New CadComponentData With {.File = Doc.Data.Path, .Config = Data.Name}, "", True)
        End Function

        Public ReadOnly Property CustomPropertyManager As CustomPropertyManager
            Get
                Return New CustomPropertyManager(Doc, Data.Props)
            End Get
        End Property
    End Class

    Public Class ConfigurationManager
        Private ReadOnly doc As SwDocument
        Friend Sub New(ByVal doc As SwDocument)
            Me.doc = doc
        End Sub

        Public ReadOnly Property ActiveConfiguration As Configuration
            Get
                Return doc.GetActiveConfiguration()
            End Get
        End Property

    End Class

    ''' <summary>A component of an assembly configuration: its file and referenced configuration, suppression and
    ''' toolbox flag, as the assembly file lists them; the children of a sub-assembly come from its own file.</summary>
    Public Class Component2
        Friend ReadOnly Assembly As SwDocument     ' the document whose line lists this component
        Friend ReadOnly Top As SwDocument          ' the top assembly
        Private ReadOnly parentComp As Component2
        Friend ReadOnly Data As CadComponentData
        Private ReadOnly instanceName As String
        Private ReadOnly isRoot As Boolean

        Friend Sub New(ByVal top As SwDocument, ByVal assembly As SwDocument, ByVal parent As Component2, ByVal data As CadComponentData, ByVal name As String, Optional ByVal root As Boolean = False)
            Me.Top = top : Me.Assembly = assembly : parentComp = parent : Me.Data = data : instanceName = name : isRoot = root
        End Sub

        ''' <summary>The components listed by configuration cfg of document asm, named File-n as the host numbers them.</summary>
        Friend Shared Function ChildrenOf(ByVal asm As SwDocument, ByVal cfg As CadConfigData, ByVal parent As Component2) As List(Of Component2)
            Dim l As New List(Of Component2)
            If cfg Is Nothing Then Return l
            Dim counts As New Dictionary(Of String, Integer)(StringComparer.OrdinalIgnoreCase)
            Dim top = If(parent Is Nothing, asm, parent.Top)
            For Each c In cfg.Components
                Dim b = Path.GetFileNameWithoutExtension(c.File.Replace("\"c, "/"c).Split("/"c).Last())
                Dim n = 0
                counts.TryGetValue(b, n)
                counts(b) = n + 1
                Dim name = b & "-" & (n + 1)
                If parent IsNot Nothing AndAlso Not parent.isRoot Then name = parent.Name2 & "/" & name
                l.Add(New Component2(top, asm, If(parent IsNot Nothing AndAlso parent.isRoot, Nothing, parent), c, name))
            Next
            Return l
        End Function

        Friend Function Kids() As List(Of Component2)
            If isRoot Then Return ChildrenOf(Assembly, Assembly.Data.Config(Data.Config), Me)
            If Data.Suppressed Then Return New List(Of Component2)
            Dim m = TryCast(GetModelDoc2(), SwDocument)
            If m Is Nothing OrElse m.Data.Type <> 2 Then Return New List(Of Component2)
            Return ChildrenOf(m, m.Data.Config(ReferencedConfiguration), Me)
        End Function

        ''' <summary>
        ''' Setting Name2 does nothing in this stub, whereas SOLIDWORKS renames the component
        ''' instance.
        ''' </summary>
        Public Property Name2 As String
            Get
                Return If(isRoot, "", instanceName)
            End Get
            Set(value As String)
            End Set
        End Property

        Public ReadOnly Property Name As String
            Get
                Return Name2
            End Get
        End Property

        Public Function GetPathName() As String
            Return If(isRoot, Assembly.Data.Path, Assembly.Data.Resolve(Data.File))
        End Function

        Public Property ReferencedConfiguration As String
            Get
                If Data.Config <> "" Then Return Data.Config
                Dim m = TryCast(GetModelDoc2(), SwDocument)
                Return If(m Is Nothing, "", m.Data.Active)
            End Get
            Set(value As String)
                Data.Config = value
            End Set
        End Property

        Public Function GetSuppression() As Integer
            Return If(Data.Suppressed, swComponentSuppressionState_e.swComponentSuppressed, swComponentSuppressionState_e.swComponentFullyResolved)
        End Function

        Public Function IsSuppressed() As Boolean
            Return Data.Suppressed
        End Function

        ''' <summary>The component's document (loaded into the application as the host does); Nothing when suppressed
        ''' or missing.</summary>
        Public Function GetModelDoc2() As Object
            If isRoot Then Return Assembly
            If Data.Suppressed Then Return Nothing
            Dim d = Assembly.App.Load(GetPathName(), 0, Top)
            If d IsNot Nothing AndAlso Data.Toolbox Then d.ToolboxFlag = True
            Return d
        End Function

        Public Property Transform2 As MathTransform

        Public Function GetChildren() As Object
            Dim l = Kids()
            Return If(l.Count = 0, Nothing, l.Cast(Of Object).ToArray())
        End Function

        Public Function GetParent() As Object
            Return parentComp
        End Function

        ''' <summary>
        ''' Select4 ignores the Data and Mark arguments in this stub and always returns True;
        ''' SOLIDWORKS applies the mark to the selection.
        ''' </summary>
        Public Function Select4(ByVal Append As Boolean, ByVal Data As Object, ByVal Mark As Boolean) As Boolean
            Dim s = TryCast(Top.SelectionManager, SelectionMgr)
            If Not Append Then s.Items.Clear()
            s.Items.Add(Me)
            Return True
        End Function
    End Class

    ''' <summary>Custom properties of a document ("") or of a configuration; changes are kept in the document.</summary>
    Public Class CustomPropertyManager
        Private ReadOnly doc As SwDocument
        Private ReadOnly list As List(Of String())

        Friend Sub New(ByVal doc As SwDocument, ByVal list As List(Of String()))
            Me.doc = doc
            Me.list = list
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return list.Count
            End Get
        End Property

        Public Function GetNames() As Object
            If list.Count = 0 Then Return Nothing
            Return list.Select(Function(p) p(0)).ToArray()
        End Function

        ''' <summary>Adds a property that is not there yet (0 added, 1 already there).</summary>
        Public Function Add2(ByVal FieldName As String, ByVal FieldType As Integer, ByVal FieldValue As String) As Integer
            ' FieldType is ignored in this stub, so every property is kept as plain text; the
            ' SOLIDWORKS manager stores the property with the given type.
            If CadFile.GetProp(list, FieldName) IsNot Nothing Then Return 1
            list.Add({FieldName, FieldValue & ""})
            Return 0
        End Function

        Public Function Add(ByVal FieldName As String, ByVal FieldType As Integer, ByVal FieldValue As String) As Boolean
            Return Add2(FieldName, FieldType, FieldValue) = 0
        End Function

        ''' <summary>Changes an existing property (0 done, 1 not there).</summary>
        Public Function [Set](ByVal FieldName As String, ByVal FieldValue As String) As Integer
            Dim p = CadFile.GetProp(list, FieldName)
            If p Is Nothing Then Return 1
            p(1) = FieldValue & ""
            Return 0
        End Function

        Public Function Delete(ByVal FieldName As String) As Integer
            Dim p = CadFile.GetProp(list, FieldName)
            If p Is Nothing Then Return 1
            list.Remove(p)
            Return 0
        End Function

        ''' <summary>The value as written and resolved: "SW-Mass", "SW-Volume", "SW-Density", "SW-Material"
        ''' (optionally quoted, with @file) resolve to the active configuration's values.</summary>
        Public Function Get4(ByVal FieldName As String, ByVal UseCached As Boolean, ByRef ValOut As String, ByRef ResolvedValOut As String) As Boolean
            ' UseCached is ignored in this stub, which always works out the resolved value afresh;
            ' SOLIDWORKS uses it to choose between the cached and the re-evaluated value.
            Dim p = CadFile.GetProp(list, FieldName)
            If p Is Nothing Then ValOut = "" : ResolvedValOut = "" : Return False
            ValOut = p(1)
            ResolvedValOut = Resolve(p(1))
            Return ValOut <> ResolvedValOut
        End Function

        Public Function Get2(ByVal FieldName As String, ByRef ValOut As String, ByRef ResolvedValOut As String) As Boolean
            Get4(FieldName, False, ValOut, ResolvedValOut)
            Return CadFile.GetProp(list, FieldName) IsNot Nothing
        End Function

        Private Function Resolve(ByVal v As String) As String
            Dim t = v.Trim().Trim(""""c)
            Dim k = t.IndexOf("@"c)
            If k > 0 Then t = t.Substring(0, k)
            Dim c = doc.ActiveConfig()
            If c Is Nothing Then Return v
            Select Case t.ToUpperInvariant()
                Case "SW-MASS" : Return CadFile.Str(MassProperty.MassOf(c))
                Case "SW-VOLUME" : Return CadFile.Str(c.Volume)
                Case "SW-DENSITY" : Return CadFile.Str(MassProperty.DensityOf(c))
                Case "SW-MATERIAL" : Return c.Material
            End Select
            Return v
        End Function
    End Class

    Public Class ModelDocExtension
        Implements IModelDocExtension
        Private ReadOnly doc As SwDocument
        Friend Sub New(ByVal doc As SwDocument)
            Me.doc = doc
        End Sub

        ''' <summary>"" gives the document's custom properties, a configuration name that configuration's.</summary>
        Public ReadOnly Property CustomPropertyManager(ByVal ConfigName As String) As CustomPropertyManager
            Get
                If String.IsNullOrEmpty(ConfigName) Then Return New CustomPropertyManager(doc, doc.Data.Props)
                Dim c = doc.Data.Config(ConfigName)
                Return If(c Is Nothing, Nothing, New CustomPropertyManager(doc, c.Props))
            End Get
        End Property

        Public Function SaveAs(ByVal Name As String, ByVal Version As Integer, ByVal Options As Integer, ByVal ExportData As Object, ByRef Errors As Integer, ByRef Warnings As Integer) As Boolean
            Return doc.SaveAs(Name, Version, Options, ExportData, Errors, Warnings)
        End Function

        ''' <summary>Prints a sheet (1-based; 0 or -1 the current one): recorded in SldWorks.PrintJobs as
        ''' "file|sheet|printer|paper code|copies"; a PrintFileName gets the printed file written.</summary>
        Public Sub PrintOut2(ByVal PageArray As Object, ByVal Copies As Integer, ByVal Collate As Boolean, ByVal Printer As String, ByVal PrintFileName As String)
            ' Nothing is sent to a printer in this stub; the job is only recorded, and Collate is
            ' ignored.
            Dim sheetName = "", paper = doc.PageSetup.PrinterPaperSize
            Dim names = TryCast(doc.GetSheetNames(), String())
            Dim n As Integer
            If names IsNot Nothing Then
                If TypeOf PageArray Is Array Then n = CInt(DirectCast(PageArray, Array).GetValue(0)) Else n = CInt(PageArray)
                Dim s = If(n >= 1 AndAlso n <= names.Length, doc.Sheet(names(n - 1)), CType(doc.GetCurrentSheet(), Sheet))
                If s IsNot Nothing Then sheetName = s.GetName()
            End If
            Dim prn = If(String.IsNullOrEmpty(Printer), doc.Printer, Printer)
            doc.App.PrintJobs.Add(doc.GetPathName() & "|" & sheetName & "|" & prn & "|" & paper & "|" & Copies)
            If Not String.IsNullOrEmpty(PrintFileName) Then CadFile.WriteExport(PrintFileName, "PRINT " & prn, doc.GetPathName(), doc.Data.Active, {sheetName})
        End Sub

        ''' <summary>
        ''' SelectByID2 records the name and type and returns True even when no entity has that
        ''' name, whereas SOLIDWORKS returns False when nothing gets selected; the coordinates,
        ''' Mark, Callout and SelectOption are ignored.
        ''' </summary>
        Public Function SelectByID2(ByVal Name As String, ByVal Type As String, ByVal X As Double, ByVal Y As Double, ByVal Z As Double, ByVal Append As Boolean, ByVal Mark As Integer, ByVal Callout As Object, ByVal SelectOption As Integer) As Boolean
            Dim s = TryCast(doc.SelectionManager, SelectionMgr)
            If Not Append Then s.Items.Clear()
            s.Items.Add(Name & "|" & Type)
            Return True
        End Function

        Public Function GetPackAndGo() As PackAndGo
            Return New PackAndGo(doc)
        End Function

        ''' <summary>Writes each document of the Pack and Go to its new name, its references pointing at the new names.</summary>
        Public Function SavePackAndGo(ByVal PackAndGo As PackAndGo) As Object
            Return PackAndGo.Save()
        End Function

        Public Function CreateMassProperty() As MassProperty
            If doc.ActiveConfig() Is Nothing Then Return Nothing
            Return New MassProperty(doc)
        End Function

        ''' <summary>
        ''' UserPreferenceOption is ignored in this stub, so a single value is kept for each
        ''' preference, whatever option is given.
        ''' </summary>
        Public Function GetUserPreferenceInteger(ByVal UserPreferenceValue As Integer, ByVal UserPreferenceOption As Integer) As Integer
            Dim v As Integer
            doc.PrefInt.TryGetValue(UserPreferenceValue, v)
            Return v
        End Function

        Public Function SetUserPreferenceInteger(ByVal UserPreferenceValue As Integer, ByVal UserPreferenceOption As Integer, ByVal Value As Integer) As Boolean
            doc.PrefInt(UserPreferenceValue) = Value
            Return True
        End Function

        Public Function SetUserPreferenceToggle(ByVal UserPreferenceValue As Integer, ByVal UserPreferenceOption As Integer, ByVal OnFlag As Boolean) As Boolean
            doc.PrefInt(UserPreferenceValue) = If(OnFlag, 1, 0)
            Return True
        End Function

        Public Function GetUserPreferenceTextFormat(ByVal UserPreferenceValue As Integer, ByVal UserPreferenceOption As Integer) As Object
            Dim f As TextFormat = Nothing
            If Not doc.TextFormats.TryGetValue(UserPreferenceValue, f) Then f = New TextFormat() : doc.TextFormats(UserPreferenceValue) = f
            Return f
        End Function

        Public Function SetUserPreferenceTextFormat(ByVal UserPreferenceValue As Integer, ByVal UserPreferenceOption As Integer, ByVal Value As Object) As Boolean
            doc.TextFormats(UserPreferenceValue) = TryCast(Value, TextFormat)
            Return Value IsNot Nothing
        End Function

        Public ReadOnly Property ToolboxPartType As Integer
            Get
                Return If(doc.ToolboxFlag, 1, 0)
            End Get
        End Property
    End Class

    Public Interface IModelDocExtension
    End Interface

    ''' <summary>A drawing sheet: name, paper size and sheet format as the drawing file says.</summary>
    Public Class Sheet
        Friend ReadOnly Doc As SwDocument
        Friend ReadOnly Data As CadSheetData
        Friend Sub New(ByVal doc As SwDocument, ByVal data As CadSheetData)
            Me.Doc = doc
            Me.Data = data
        End Sub

        Public Function GetName() As String
            Return Data.Name
        End Function

        Public Function GetTemplateName() As String
            Return Data.Format
        End Function

        Public Function GetSheetFormatName() As String
            Return Path.GetFileNameWithoutExtension(Data.Format)
        End Function

        ''' <summary>Paper size code, template code, scale 1:1, first angle, width, height (m), custom.</summary>
        Public Function GetProperties() As Object
            ' The scale (1:1) and the projection flag are fixed here, whatever the sheet has,
            ' unlike SOLIDWORKS, which reports the sheet's own scale and projection type.
            Dim w, h As Double
            CadFile.PaperSize(Data.Paper, w, h)
            Return New Double() {Data.Paper, Data.Paper, 1, 1, 0, w, h, 0}
        End Function

        Public Function GetProperties2() As Object
            Return GetProperties()
        End Function

        Public Function GetSize(ByRef Width As Double, ByRef Height As Double) As Integer
            CadFile.PaperSize(Data.Paper, Width, Height)
            Return Data.Paper
        End Function
    End Class

    ''' <summary>A drawing view (index -1 stands for the sheet itself, as the host's first view does).</summary>
    Public Class View
        Private ReadOnly doc As SwDocument
        Private ReadOnly sheetData As CadSheetData
        Private ReadOnly index As Integer
        Friend Sub New(ByVal doc As SwDocument, ByVal sheetData As CadSheetData, ByVal index As Integer)
            Me.doc = doc : Me.sheetData = sheetData : Me.index = index
        End Sub

        Private ReadOnly Property Data As CadViewData
            Get
                Return If(index < 0, New CadViewData With {.Name = sheetData.Name}, sheetData.Views(index))
            End Get
        End Property

        Public ReadOnly Property Name As String
            Get
                Return Data.Name
            End Get
        End Property

        Public Function GetName2() As String
            Return Data.Name
        End Function

        ''' <summary>1 for the sheet itself, 7 for a view of a model.</summary>
        Public ReadOnly Property Type As Integer
            Get
                Return If(index < 0, 1, 7)
            End Get
        End Property

        Public Function GetOrientationName() As String
            Return Data.Orientation
        End Function

        ''' <summary>The model the view shows (loaded into the application), Nothing for the sheet.</summary>
        Public ReadOnly Property ReferencedDocument As ModelDoc2
            Get
                If index < 0 OrElse Data.Model = "" Then Return Nothing
                Return doc.App.Load(doc.Data.Resolve(Data.Model), 0, doc)
            End Get
        End Property

        Public Function GetNextView() As Object
            Return If(index + 1 < sheetData.Views.Count, New View(doc, sheetData, index + 1), Nothing)
        End Function

        Public Function GetReferencedModelName() As String
            Return If(index < 0 OrElse Data.Model = "", "", doc.Data.Resolve(Data.Model))
        End Function

        Public Property ReferencedConfiguration As String
            Get
                Return Data.Config
            End Get
            Set(value As String)
                If index >= 0 Then sheetData.Views(index).Config = value
            End Set
        End Property

        ''' <summary>
        ''' ScaleDecimal is held only on this View object and not in the sheet data, so each new
        ''' View object starts at 1; in SOLIDWORKS, setting it rescales the drawing view.
        ''' </summary>
        Public Property ScaleDecimal As Double = 1
        Public Property Position As Object = New Double() {0, 0}

        ''' <summary>The view's box on the sheet (m): the model's size at the view scale around Position.</summary>
        Public Function GetOutline() As Object
            Dim m = TryCast(ReferencedDocument, SwDocument)
            Dim c = If(m Is Nothing, Nothing, m.Data.Config(Data.Config))
            Dim w = If(c Is Nothing, 0, c.Size(0)) * ScaleDecimal, h = If(c Is Nothing, 0, c.Size(1)) * ScaleDecimal
            Dim p = CType(Position, Double())
            Return New Double() {p(0) - w / 2, p(1) - h / 2, p(0) + w / 2, p(1) + h / 2}
        End Function

        ''' <summary>
        ''' IsModelLoaded always returns True in this stub, even when the referenced model cannot be
        ''' loaded; SOLIDWORKS reports whether the model is actually in memory.
        ''' </summary>
        Public Function IsModelLoaded() As Boolean
            Return True
        End Function

        ''' <summary>
        ''' LoadModel loads nothing and always returns True in this stub.
        ''' </summary>
        Public Function LoadModel() As Boolean
            Return True
        End Function

        ''' <summary>
        ''' UseParent, Facetted and Edges are ignored in this stub; only the display mode is stored.
        ''' </summary>
        Public Function SetDisplayMode3(ByVal UseParent As Boolean, ByVal Mode As Integer, ByVal Facetted As Boolean, ByVal Edges As Boolean) As Boolean
            If index < 0 Then Return False
            sheetData.Views(index).Mode = Mode
            Return True
        End Function
    End Class

    ''' <summary>A feature of the tree the document builds (see SwDocument.FirstFeature).</summary>
    Public Class Feature
        Public ReadOnly Property Name As String
        Private ReadOnly typeName As String
        Friend Definition As Object
        Friend ReadOnly Subs As New List(Of Feature)
        Private nextFeature As Feature

        Friend Sub New(ByVal name As String, ByVal typeName As String)
            Me.Name = name
            Me.typeName = typeName
        End Sub

        Friend Shared Sub Chain(ByVal l As List(Of Feature))
            For k = 0 To l.Count - 2
                l(k).nextFeature = l(k + 1)
            Next
            For Each f In l
                Chain(f.Subs)
            Next
        End Sub

        Public Function GetTypeName() As String
            Return typeName
        End Function

        Public Function GetTypeName2() As String
            Return typeName
        End Function

        Public Function GetNextFeature() As Object
            Return nextFeature
        End Function

        Public Function GetFirstSubFeature() As Object
            Return If(Subs.Count = 0, Nothing, Subs(0))
        End Function

        Public Function GetNextSubFeature() As Object
            Return nextFeature
        End Function

        Public Function GetDefinition() As Object
            Return Definition
        End Function

        Public Function GetSpecificFeature2() As Object
            Return Definition
        End Function
    End Class

    Public Class SheetMetalFeatureData
        Public Property Thickness As Double
    End Class

    Public Class Body2
        Private ReadOnly bodyName As String
        Private ReadOnly cfg As CadConfigData
        Friend Sub New(ByVal name As String, ByVal cfg As CadConfigData)
            bodyName = name
            Me.cfg = cfg
        End Sub

        ''' <summary>1 when the body is sheet metal (its configuration has a sheet-metal thickness), else 0.</summary>
        Public Function IsSheetMetal() As Integer
            Return If(cfg IsNot Nothing AndAlso cfg.Thickness > 0, 1, 0)
        End Function
        ''' <summary>
        ''' Setting Name does nothing in this stub, whereas SOLIDWORKS renames the body.
        ''' </summary>
        Public Property Name As String
            Get
                Return bodyName
            End Get
            Set(value As String)
            End Set
        End Property
    End Class

    Public Class BodyFolder
        Private ReadOnly bodies As List(Of Body2)
        Friend Sub New(ByVal bodies As List(Of Body2))
            Me.bodies = bodies
        End Sub
        Public Function GetBodyCount() As Integer
            Return bodies.Count
        End Function
        Public Function GetBodies() As Object
            Return If(bodies.Count = 0, Nothing, bodies.Cast(Of Object).ToArray())
        End Function
        ''' <summary>
        ''' UpdateCutList rebuilds nothing and always returns True in this stub.
        ''' </summary>
        Public Function UpdateCutList() As Boolean
            Return True
        End Function
    End Class

    ''' <summary>Mass properties of the active configuration: system units kg, m3, kg/m3; otherwise the document's
    ''' mass unit (preference 259: 1 mg, 2 g, 3 kg, 4 lb) and volume unit (260: 3 mm3, 4 cm3, 6 m3, 9 in3).</summary>
    Public Class MassProperty
        Private ReadOnly doc As SwDocument
        Public Property UseSystemUnits As Boolean = True
        Public Property UserAssigned As Boolean
        Friend Sub New(ByVal doc As SwDocument)
            Me.doc = doc
        End Sub

        Friend Shared Function MassOf(ByVal c As CadConfigData) As Double
            Return If(c.Mass <> 0, c.Mass, c.Density * c.Volume)
        End Function

        Friend Shared Function DensityOf(ByVal c As CadConfigData) As Double
            If c.Density <> 0 Then Return c.Density
            Return If(c.Volume > 0, c.Mass / c.Volume, 0)
        End Function

        Public ReadOnly Property Mass As Double
            Get
                Dim m = MassOf(doc.ActiveConfig())
                If UseSystemUnits Then Return m
                Select Case doc.Extension.GetUserPreferenceInteger(259, 0)
                    Case 1 : Return m * 1000000.0
                    Case 2 : Return m * 1000.0
                    Case 4 : Return m / 0.45359237
                End Select
                Return m
            End Get
        End Property

        Public ReadOnly Property Volume As Double
            Get
                Dim v = doc.ActiveConfig().Volume
                If UseSystemUnits Then Return v
                Select Case doc.Extension.GetUserPreferenceInteger(260, 0)
                    Case 3 : Return v * 1000000000.0
                    Case 4 : Return v * 1000000.0
                    Case 9 : Return v * 61023.744
                End Select
                Return v
            End Get
        End Property

    End Class

    ''' <summary>A dimension NAME@FEATURE whose value (m) each configuration keeps ("dim" lines).</summary>
    Public Class Dimension
        Private ReadOnly doc As SwDocument
        Private ReadOnly dimName As String
        Friend Sub New(ByVal doc As SwDocument, ByVal name As String)
            Me.doc = doc
            dimName = name
        End Sub

        ''' <summary>
        ''' Both arguments are ignored in this stub: it always returns a single value, taken from
        ''' the active configuration, while SOLIDWORKS returns one value for each configuration
        ''' requested.
        ''' </summary>
        Public Function GetSystemValue3(ByVal WhichConfigurations As Integer, ByVal Config_names As Object) As Object
            Dim p = CadFile.GetProp(doc.ActiveConfig().Dims, dimName)
            Return New Double() {If(p Is Nothing, 0, CadFile.Num(p(1)))}
        End Function

        Public ReadOnly Property SystemValue As Double
            Get
                Return CType(GetSystemValue3(swInConfigurationOpts_e.swThisConfiguration, Nothing), Double())(0)
            End Get
        End Property

        Public Function SetSystemValue3(ByVal NewValue As Double, ByVal WhichConfigurations As Integer, ByVal Config_names As Object) As Integer
            Dim targets As IEnumerable(Of CadConfigData) = {doc.ActiveConfig()}
            If WhichConfigurations = swInConfigurationOpts_e.swAllConfiguration Then targets = doc.Data.Configs
            If WhichConfigurations = swInConfigurationOpts_e.swSpecifyConfiguration AndAlso Config_names IsNot Nothing Then
                Dim names = If(TypeOf Config_names Is String, {CStr(Config_names)}, CType(Config_names, IEnumerable).Cast(Of Object).Select(Function(o) CStr(o)).ToArray())
                targets = doc.Data.Configs.Where(Function(c) names.Contains(c.Name))
            End If
            For Each c In targets
                CadFile.SetProp(c.Dims, dimName, CadFile.Str(NewValue))
            Next
            Return 0
        End Function
    End Class

    Public Class FeatureManager
        Private ReadOnly doc As SwDocument
        Friend Sub New(ByVal doc As SwDocument)
            Me.doc = doc
        End Sub

        ''' <summary>
        ''' InsertWeldmentFeature returns a detached Feature object and leaves the document's
        ''' feature tree unchanged, unlike SOLIDWORKS, which adds the weldment feature to the part.
        ''' </summary>
        Public Function InsertWeldmentFeature() As Object
            Return If(doc.Data.Type = 1, New Feature("Weldment", "WeldMemberFeat"), Nothing)
        End Function

        ''' <summary>Saves each body as its own part file (the active configuration's material, one body each) and,
        ''' when an assembly name is given, an assembly of those parts.</summary>
        Public Function CreateSaveBodyFeature(ByVal Bodies As Object, ByVal FileNames As Object, ByVal AssemblyName As String, ByVal ConsumeCutlist As Boolean, ByVal PropagateProps As Boolean) As Object
            Dim c = doc.ActiveConfig()
            Dim names = CType(FileNames, IEnumerable).Cast(Of Object).Select(Function(o) CStr(o)).ToArray()
            Dim parts = CType(Bodies, IEnumerable).Cast(Of Object).ToArray()
            Dim asm As New CadFile With {.Type = 2, .Path = If(AssemblyName, "")}
            For k = 0 To Math.Min(names.Length, parts.Length) - 1
                Dim f As New CadFile With {.Type = 1, .Path = names(k)}
                Dim pc = f.EnsureConfig()
                pc.Material = c.Material : pc.Density = c.Density : pc.Thickness = c.Thickness
                pc.Bodies.Add(DirectCast(parts(k), Body2).Name)
                If PropagateProps Then pc.Props.AddRange(c.Props.Select(Function(p) CType(p.Clone(), String())))
                f.Save(names(k))
                asm.EnsureConfig().Components.Add(New CadComponentData With {.File = names(k), .Config = pc.Name})
            Next
            If Not String.IsNullOrEmpty(AssemblyName) Then asm.Save(AssemblyName)
            Return New Feature("Save Bodies", "SaveBodyFeature")
        End Function
    End Class

    Public Class MathUtility
        ''' <summary>
        ''' CreateTransform stores the array exactly as passed, without checking its length or
        ''' converting it to a transform matrix.
        ''' </summary>
        Public Function CreateTransform(ByVal ArrayDataIn As Object) As MathTransform
            Return New MathTransform With {.ArrayData = ArrayDataIn}
        End Function
    End Class

    Public Class MathTransform
        Public Property ArrayData As Object
    End Class

    Public Class ModelView
    End Class

    ''' <summary>A bill of materials on a drawing sheet ("bom" line): the model it lists and the configuration.</summary>
    Public Class BomFeature
        Private ReadOnly doc As SwDocument
        Private ReadOnly data As String()
        Friend Sub New(ByVal doc As SwDocument, ByVal data As String())
            Me.doc = doc
            Me.data = data
        End Sub
        Public Function GetReferencedModelName() As String
            Return doc.Data.Resolve(data(0))
        End Function
        Public Property Configuration As String
            Get
                Return data(1)
            End Get
            Set(value As String)
                data(1) = value
            End Set
        End Property
    End Class

    Public Class TextFormat
        Public Property CharHeightInPts As Integer = 10
        Public Property Bold As Boolean
    End Class

    Public Class SelectionMgr
        Friend ReadOnly Items As New List(Of Object)
        Public Function GetSelectedObjectComponent2(ByVal Index As Integer) As Object
            Return If(Index >= 1 AndAlso Index <= Items.Count, TryCast(Items(Index - 1), Component2), Nothing)
        End Function

        Public Function GetSelectedObjectsComponent4(ByVal Index As Integer, ByVal Mark As Integer) As Object
            Return GetSelectedObjectComponent2(Index)
        End Function
    End Class

    Public Class PageSetup
        Public Property PrinterPaperSize As Integer = 9
        Public Property Orientation As Integer = 2
        Public Property ScaleToFit As Boolean = True
        Public Property HighQuality As Boolean
    End Class

    ''' <summary>Which sheets a PDF export writes (SetSheets), and 3D PDF for models.</summary>
    Public Class ExportPdfData
        Friend Which As Integer = swExportDataSheetsToExport_e.swExportData_ExportAllSheets
        Friend Sheets As New List(Of String)
        Public Property ExportAs3D As Boolean

        Public Function SetSheets(ByVal Which As Integer, ByVal Sheets As Object) As Boolean
            Me.Which = Which
            Me.Sheets.Clear()
            If Sheets Is Nothing Then Return Which <> swExportDataSheetsToExport_e.swExportData_ExportSpecifiedSheets
            Dim items = If(TypeOf Sheets Is Array, CType(Sheets, IEnumerable).Cast(Of Object)(), {Sheets})
            For Each o In items
                If TypeOf o Is Runtime.InteropServices.DispatchWrapper Then o = DirectCast(o, Runtime.InteropServices.DispatchWrapper).WrappedObject
                If TypeOf o Is Sheet Then Me.Sheets.Add(DirectCast(o, Sheet).GetName())
                If TypeOf o Is String Then Me.Sheets.Add(CStr(o))
            Next
            Return Me.Sheets.Count > 0 OrElse Which <> swExportDataSheetsToExport_e.swExportData_ExportSpecifiedSheets
        End Function
    End Class

    ''' <summary>Pack and Go: the document and everything it references (components, view models), and with
    ''' IncludeDrawings the drawings beside them that show one of those models.</summary>
    Public Class PackAndGo
        Private ReadOnly doc As SwDocument
        Public Property IncludeDrawings As Boolean
        Private names As String()
        Private saveTo As String()
        Private folder As String = ""
        Private flatten As Boolean

        Friend Sub New(ByVal doc As SwDocument)
            Me.doc = doc
        End Sub

        Private Function Collect() As List(Of String)
            Dim l As New List(Of String)
            Dim add As Action(Of String) = Nothing
            add = Sub(p)
                      If p = "" OrElse l.Contains(p, StringComparer.OrdinalIgnoreCase) OrElse Not File.Exists(p) Then Return
                      l.Add(p)
                      Dim f = CadFile.Load(p)
                      For Each c In f.Configs
                          For Each k In c.Components : add(f.Resolve(k.File)) : Next
                      Next
                      For Each s In f.Sheets
                          For Each v In s.Views : add(f.Resolve(v.Model)) : Next
                      Next
                  End Sub
            add(doc.GetPathName())
            If IncludeDrawings Then
                For Each m In l.ToArray()
                    For Each d In Directory.GetFiles(Path.GetDirectoryName(m), "*.slddrw", SearchOption.TopDirectoryOnly).
                        Concat(Directory.GetFiles(Path.GetDirectoryName(m), "*.SLDDRW", SearchOption.TopDirectoryOnly)).Distinct()
                        Dim f = CadFile.Load(d)
                        If f.Sheets.Any(Function(s) s.Views.Any(Function(v) String.Equals(f.Resolve(v.Model), m, StringComparison.OrdinalIgnoreCase))) Then add(d)
                    Next
                Next
            End If
            Return l
        End Function

        Public Function GetDocumentNames(ByRef FileNames As Object) As Boolean
            If names Is Nothing Then names = Collect().ToArray()
            FileNames = names.Clone()
            Return names.Length > 0
        End Function

        Public Function SetDocumentSaveToNames(ByVal FileNames As Object) As Boolean
            saveTo = CType(FileNames, IEnumerable).Cast(Of Object).Select(Function(o) CStr(o)).ToArray()
            Return True
        End Function

        Public Function SetSaveToName(ByVal FlattenToSingleFolder As Boolean, ByVal Folder As String) As Boolean
            flatten = FlattenToSingleFolder
            Me.folder = Folder
            Return True
        End Function

        Friend Function Save() As Object
            If names Is Nothing Then names = Collect().ToArray()
            Dim map As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            For k = 0 To names.Length - 1
                If saveTo IsNot Nothing AndAlso k < saveTo.Length AndAlso String.IsNullOrEmpty(saveTo(k)) AndAlso saveTo.Any(Function(x) x <> "") Then Continue For ' a blank name leaves the document out
                Dim t = If(saveTo IsNot Nothing AndAlso k < saveTo.Length AndAlso saveTo(k) <> "", saveTo(k), Path.GetFileName(names(k)))
                If flatten OrElse (Not t.Contains("/") AndAlso Not t.Contains("\")) Then t = Path.Combine(CadFile.HostPath(folder), Path.GetFileName(CadFile.HostPath(t)))
                map(names(k)) = CadFile.HostPath(t)
            Next
            Dim result As New List(Of Object)
            For Each src In names
                If Not map.ContainsKey(src) Then Continue For
                Dim f = CadFile.Load(src)
                Dim fix = Function(p As String) As String
                              Dim full = f.Resolve(p)
                              If Not map.ContainsKey(full) Then Return If(map.ContainsKey(src) AndAlso flatten, full, p)
                              Dim n = map(full)
                              Return If(String.Equals(Path.GetDirectoryName(n), Path.GetDirectoryName(map(src)), StringComparison.OrdinalIgnoreCase), Path.GetFileName(n), n)
                          End Function
                For Each c In f.Configs
                    For Each k In c.Components : k.File = fix(k.File) : Next
                Next
                For Each s In f.Sheets
                    For Each v In s.Views : v.Model = fix(v.Model) : Next
                Next
                ' An open document's unsaved changes go with it.
                Dim open = doc.App.Find(src)
                If open IsNot Nothing AndAlso open IsNot Nothing Then
                    f.Props = open.Data.Props : f.Table = open.Data.Table
                    For Each c In open.Data.Configs
                        Dim fc = f.Config(c.Name)
                        If fc IsNot Nothing Then fc.Props = c.Props : fc.Dims = c.Dims : fc.Mass = c.Mass : fc.Density = c.Density
                    Next
                End If
                f.Save(map(src))
                result.Add(0)
            Next
            Return result.ToArray()
        End Function
    End Class

    Public Class SketchManager
        Private ReadOnly doc As SwDocument
        Friend Sub New(ByVal doc As SwDocument)
            Me.doc = doc
        End Sub

        ''' <summary>Places a picture on the current sheet (drawings), kept as a "picture" line of that sheet.</summary>
        Public Function InsertSketchPicture(ByVal FileName As String) As SketchPicture
            FileName = CadFile.HostPath(FileName)
            If Not File.Exists(FileName) Then Return Nothing
            Dim s = TryCast(doc.GetCurrentSheet(), Sheet)
            Dim p As New CadPictureData With {.File = Path.GetFullPath(FileName), .InFormat = doc.EditingTemplate}
            If s IsNot Nothing Then s.Data.Pictures.Add(p)
            Return New SketchPicture(p)
        End Function
    End Class

    Public Class SketchPicture
        Private ReadOnly data As CadPictureData
        Friend Sub New(ByVal data As CadPictureData)
            Me.data = data
        End Sub

        ''' <summary>
        ''' KeepAspectRatio is ignored in this stub, so the width and height are stored exactly as
        ''' given.
        ''' </summary>
        Public Function SetSize(ByVal Width As Double, ByVal Height As Double, ByVal KeepAspectRatio As Boolean) As Boolean
            data.Width = Width : data.Height = Height
            Return True
        End Function

        ''' <summary>
        ''' Angle is held only on this object and is not written to the picture data, so the picture
        ''' saved with the sheet keeps no rotation.
        ''' </summary>
        Public Property Angle As Double

        Public Sub SetOrigin(ByVal X As Double, ByVal Y As Double)
            data.X = X : data.Y = Y
        End Sub

        Public Function GetSize(ByRef Width As Double, ByRef Height As Double) As Boolean
            Width = data.Width : Height = data.Height
            Return True
        End Function
    End Class

End Namespace
