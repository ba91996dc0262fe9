' Stand-in for the CAD host's interop (not the real product): the application (SldWorks) that keeps the open
' documents of the stand-in's document model (CadFile.vb), messages to the user, preferences and print jobs.
Imports System.IO
Imports System.Runtime.InteropServices
Imports SolidWorks.Interop.swconst

Namespace SolidWorks.Interop.sldworks

    <ComVisible(True), ProgId("SldWorks.Application")>
    Public Class SldWorks
        ''' <summary>The application made last (the host's one instance); documents reach it through here.</summary>
        Public Shared Current As SldWorks
        Private ReadOnly docs As New List(Of SwDocument)
        Private active As SwDocument
        Private ReadOnly prefInt As New Dictionary(Of Integer, Integer)
        Private ReadOnly prefToggle As New Dictionary(Of Integer, Boolean)
        Private ReadOnly prefString As New Dictionary(Of Integer, String)
        Private ReadOnly prefDouble As New Dictionary(Of Integer, Double)
        ''' <summary>Printed sheets, one line each: "file|sheet|printer|paper code|copies".</summary>
        Public ReadOnly PrintJobs As New List(Of String)
        ''' <summary>Task pane views made by add-ins, in order; a host shows their controls.</summary>
        Public ReadOnly TaskpaneViews As New List(Of TaskpaneView)
        Public Property Visible As Boolean = True
        Private untitled As Integer

        Public Sub New()
            Current = Me
            prefString(25) = Path.GetTempPath()   ' folder of the custom property list file (properties.txt)
        End Sub

        Public ReadOnly Property ActiveDoc As Object
            Get
                Return active
            End Get
        End Property

        Public Function SendMsgToUser2(ByVal Message As String, ByVal Icon As Integer, ByVal Buttons As Integer) As Integer
            Dim style As MsgBoxStyle
            Select Case Buttons
                Case swMessageBoxBtn_e.swMbOkCancel : style = MsgBoxStyle.OkCancel
                Case swMessageBoxBtn_e.swMbYesNo : style = MsgBoxStyle.YesNo
                Case swMessageBoxBtn_e.swMbYesNoCancel : style = MsgBoxStyle.YesNoCancel
                Case swMessageBoxBtn_e.swMbRetryCancel : style = MsgBoxStyle.RetryCancel
                Case swMessageBoxBtn_e.swMbAbortRetryIgnore : style = MsgBoxStyle.AbortRetryIgnore
                Case Else : style = MsgBoxStyle.OkOnly
            End Select
            Select Case Icon
                Case swMessageBoxIcon_e.swMbWarning : style = style Or MsgBoxStyle.Exclamation
                Case swMessageBoxIcon_e.swMbInformation : style = style Or MsgBoxStyle.Information
                Case swMessageBoxIcon_e.swMbQuestion : style = style Or MsgBoxStyle.Question
                Case swMessageBoxIcon_e.swMbStop : style = style Or MsgBoxStyle.Critical
            End Select
            Select Case MsgBox(Message, style, "CAD")
                Case MsgBoxResult.Yes : Return swMessageBoxResult_e.swMbHitYes
                Case MsgBoxResult.No : Return swMessageBoxResult_e.swMbHitNo
                Case MsgBoxResult.Cancel : Return swMessageBoxResult_e.swMbHitCancel
                Case MsgBoxResult.Retry : Return swMessageBoxResult_e.swMbHitRetry
                Case MsgBoxResult.Abort : Return swMessageBoxResult_e.swMbHitAbort
                Case MsgBoxResult.Ignore : Return swMessageBoxResult_e.swMbHitIgnore
                Case Else : Return swMessageBoxResult_e.swMbHitOk
            End Select
        End Function

        Friend Function Find(ByVal name As String) As SwDocument
            If String.IsNullOrEmpty(name) Then Return Nothing
            ' A full path names one document; a bare name is a document's title (its file name).
            If name.Contains("/") OrElse name.Contains("\") Then
                Dim full = CadFile.HostPath(name)
                Return docs.FirstOrDefault(Function(d) String.Equals(d.GetPathName(), full, StringComparison.OrdinalIgnoreCase))
            End If
            Return docs.FirstOrDefault(Function(d) String.Equals(d.GetTitle(), name, StringComparison.OrdinalIgnoreCase))
        End Function

        ''' <summary>Opens (loads) a document without making it active: the components and view models do so.</summary>
        Friend Function Load(ByVal fileName As String, ByRef errors As Integer, Optional ByVal owner As SwDocument = Nothing) As SwDocument
            fileName = CadFile.HostPath(fileName)
            Dim d = Find(fileName)
            If d Is Nothing Then
                If Not File.Exists(fileName) Then errors = swFileLoadError_e.swFileNotFoundError : Return Nothing
                d = New SwDocument(Me, CadFile.Load(fileName))
                d.Visible = False
                docs.Add(d)
            End If
            If owner IsNot Nothing AndAlso owner IsNot d Then d.Owners.Add(owner)
            Return d
        End Function

        ''' <summary>
        ''' Only the ReadOnly bit of Options and the document type are checked here, and Warnings is
        ''' always 0, while the host honours its other open options and reports load warnings.
        ''' </summary>
        Public Function OpenDoc6(ByVal FileName As String, ByVal Type As Integer, ByVal Options As Integer, ByVal Configuration As String, ByRef Errors As Integer, ByRef Warnings As Integer) As ModelDoc2
            Errors = 0 : Warnings = 0
            Dim d = Load(FileName, Errors)
            If d Is Nothing Then Return Nothing
            If Type <> 0 AndAlso d.GetType() <> Type Then Errors = swFileLoadError_e.swGenericError : Return Nothing
            If Not String.IsNullOrEmpty(Configuration) Then d.ShowConfiguration2(Configuration)
            If (Options And swOpenDocOptions_e.swOpenDocOptions_ReadOnly) <> 0 Then d.ReadOnly = True
            d.Visible = True
            active = d
            Return d
        End Function

        Public Function ActivateDoc2(ByVal Name As String, ByVal Silent As Boolean, ByRef Errors As Integer) As Object
            Return ActivateDoc3(Name, Silent, 0, Errors)
        End Function

        ''' <summary>
        ''' UseUserPreferences and Option1 are ignored in this stub, while the host takes them into
        ''' account when activating.
        ''' </summary>
        Public Function ActivateDoc3(ByVal Name As String, ByVal UseUserPreferences As Boolean, ByVal Option1 As Integer, ByRef Errors As Integer) As Object
            Dim d = Find(Name)
            If d Is Nothing Then Errors = swFileLoadError_e.swGenericError : Return Nothing
            Errors = 0
            d.Visible = True
            active = d
            Return d
        End Function

        Public Function IActivateDoc3(ByVal Name As String, ByVal UseUserPreferences As Boolean, ByRef Errors As Integer) As ModelDoc2
            Return ActivateDoc3(Name, UseUserPreferences, 0, Errors)
        End Function

        Public Sub CloseDoc(ByVal Name As String)
            Dim d = Find(Name)
            If d Is Nothing Then Return
            docs.Remove(d)
            If active Is d Then active = Nothing
            ' Documents loaded only for this one (its components, the models of its views) are unloaded with it.
            For Each o In docs.Where(Function(x) x.Owners.Remove(d)).ToList()
                If Not o.Visible AndAlso o.Owners.Count = 0 Then CloseDoc(o.GetPathName())
            Next
            For Each o In docs
                If o.Visible Then active = o
            Next
        End Sub

        ''' <summary>Closes every open document (the stand-in keeps no unsaved changes apart).</summary>
        Public Function CloseAllDocuments(ByVal IncludeUnsaved As Boolean) As Boolean
            ' IncludeUnsaved is ignored and every document is dropped without saving, while the
            ' host given False leaves documents with unsaved changes open.
            docs.Clear()
            active = Nothing
            Return True
        End Function

        Public Function GetDocuments() As Object
            If docs.Count = 0 Then Return Nothing
            Return docs.Cast(Of Object).ToArray()
        End Function

        Public Function GetDocumentCount() As Integer
            Return docs.Count
        End Function

        Public Function GetOpenDocumentByName(ByVal DocumentName As String) As Object
            Return Find(DocumentName)
        End Function

        ''' <summary>A new untitled document from a template: .drwdot a drawing, .asmdot an assembly, else a part.</summary>
        Public Function NewDocument(ByVal TemplateName As String, ByVal PaperSize As Integer, ByVal Width As Double, ByVal Height As Double) As Object
            Dim t = 1
            If (TemplateName & "").ToLowerInvariant().EndsWith(".drwdot") Then t = 3
            If (TemplateName & "").ToLowerInvariant().EndsWith(".asmdot") Then t = 2
            untitled += 1
            Dim f As New CadFile With {.Type = t}
            If t = 3 Then f.Sheets.Add(New CadSheetData With {.Name = "Sheet1", .Paper = PaperSize}) Else f.EnsureConfig()
            Dim d As New SwDocument(Me, f) With {.Title = {"Part", "Assem", "Draw"}(t - 1) & untitled}
            docs.Add(d)
            active = d
            Return d
        End Function

        ''' <summary>
        ''' FileType is ignored and PDF export data comes back for any type, unlike the host, which
        ''' gives data for the type asked for.
        ''' </summary>
        Public Function GetExportFileData(ByVal FileType As Integer) As Object
            Return New ExportPdfData()
        End Function

        Public Function RevisionNumber() As String
            ' A fixed string here, whatever revision the host has installed.
            Return "32.1.0"
        End Function

        ''' <summary>
        ''' A preference never set gives 0 here, as the toggle and double getters give False and
        ''' 0.0, rather than the host's own default; among the string preferences only the default
        ''' drawing template has a default.
        ''' </summary>
        Public Function GetUserPreferenceIntegerValue(ByVal UserPreferenceValue As Integer) As Integer
            Dim v As Integer
            prefInt.TryGetValue(UserPreferenceValue, v)
            Return v
        End Function

        Public Function SetUserPreferenceIntegerValue(ByVal UserPreferenceValue As Integer, ByVal Value As Integer) As Boolean
            prefInt(UserPreferenceValue) = Value
            Return True
        End Function

        Public Function GetUserPreferenceToggle(ByVal UserPreferenceToggle As Integer) As Boolean
            Dim v As Boolean
            prefToggle.TryGetValue(UserPreferenceToggle, v)
            Return v
        End Function

        Public Sub SetUserPreferenceToggle(ByVal UserPreferenceValue As Integer, ByVal OnFlag As Boolean)
            prefToggle(UserPreferenceValue) = OnFlag
        End Sub

        Public Function GetUserPreferenceStringValue(ByVal UserPreference As Integer) As String
            Dim v As String = ""
            If Not prefString.TryGetValue(UserPreference, v) AndAlso UserPreference = swUserPreferenceStringValue_e.swDefaultTemplateDrawing Then v = "Drawing.drwdot"
            Return v
        End Function

        Public Function SetUserPreferenceStringValue(ByVal UserPreference As Integer, ByVal Value As String) As Boolean
            prefString(UserPreference) = Value
            Return True
        End Function

        Public Function GetUserPreferenceDoubleValue(ByVal UserPreferenceValue As Integer) As Double
            Dim v As Double
            prefDouble.TryGetValue(UserPreferenceValue, v)
            Return v
        End Function

        Public Function SetUserPreferenceDoubleValue(ByVal UserPreferenceValue As Integer, ByVal Value As Double) As Boolean
            prefDouble(UserPreferenceValue) = Value
            Return True
        End Function

        ''' <summary>
        ''' The bitmap is ignored, while the host shows it as the view's tab icon.
        ''' </summary>
        Public Function CreateTaskpaneView2(ByVal Bitmap As String, ByVal ToolTip As String) As TaskpaneView
            Dim v As New TaskpaneView With {.ToolTip = ToolTip}
            TaskpaneViews.Add(v)
            Return v
        End Function

        Public Function CreateTaskpaneView3(ByVal Bitmap As Object, ByVal ToolTip As String) As TaskpaneView
            Return CreateTaskpaneView2("", ToolTip)
        End Function

        ''' <summary>The property manager page shown now (Nothing when none); see PropertyManager.vb.</summary>
        Public ReadOnly Property ActivePropertyManagerPage As PropertyManagerPage2
        Friend Sub SetActivePage(ByVal page As PropertyManagerPage2)
            _ActivePropertyManagerPage = page
        End Sub

        Public Function GetMathUtility() As Object
            Return New MathUtility()
        End Function

        Public Function CreatePropertyManagerPage(ByVal Title As String, ByVal Options As Integer, ByVal Handler As Object, ByRef Errors As Integer) As Object
            Errors = 0
            Return New PropertyManagerPage2(Title, Handler)
        End Function

        ''' <summary>Menu items added by add-ins: the item's text and the name of the add-in method it runs.</summary>
        Public ReadOnly MenuItems As New Dictionary(Of String, String)
        Private addinCallbacks As Object

        Public Function SetAddinCallbackInfo2(ByVal ModuleHandle As Long, ByVal AddinCallbacks As Object, ByVal Cookie As Integer) As Boolean
            Me.addinCallbacks = AddinCallbacks
            Return True
        End Function

        ''' <summary>
        ''' Document type, position, enable method, hint and bitmap are ignored, so every item
        ''' counts as enabled, and a second item with the same text replaces the earlier one's
        ''' callback.
        ''' </summary>
        Public Function AddMenuItem4(ByVal DocumentType As Integer, ByVal Cookie As Integer, ByVal MenuItem As String, ByVal Position As Integer, ByVal MenuCallback As String, ByVal MenuEnableMethod As String, ByVal HintString As String, ByVal BitmapFilename As String) As Integer
            MenuItems(MenuItem) = MenuCallback
            Return MenuItems.Count
        End Function

        ''' <summary>The stand-in's own (the user picking a menu item): runs the item of that text or method name.</summary>
        Public Sub RunMenuItem(ByVal name As String)
            For Each item In MenuItems
                If item.Key = name OrElse item.Value = name Then CallByName(addinCallbacks, item.Value, CallType.Method) : Return
            Next
            Throw New ArgumentException("No menu item " & name)
        End Sub
    End Class

    ''' <summary>A task pane view: AddControl makes the control class whose ProgId (or full name) is given.</summary>
    Public Class TaskpaneView
        Public Property ToolTip As String = ""
        Public Property Control As Object

        ''' <summary>
        ''' The ProgId is looked up among types in assemblies already loaded in this process and
        ''' LicenseKey is ignored, unlike the host, which creates the registered ActiveX control
        ''' through COM.
        ''' </summary>
        Public Function AddControl(ByVal ProgId As String, ByVal LicenseKey As String) As Object
            For Each a In AppDomain.CurrentDomain.GetAssemblies()
                Dim types As Type()
                Try
                    types = a.GetTypes()
                Catch ex As Reflection.ReflectionTypeLoadException
                    types = ex.Types.Where(Function(t) t IsNot Nothing).ToArray()
                End Try
                For Each t In types
                    Dim p = CType(Attribute.GetCustomAttribute(t, GetType(ProgIdAttribute)), ProgIdAttribute)
                    If (p IsNot Nothing AndAlso p.Value = ProgId) OrElse t.FullName = ProgId Then
                        Control = Activator.CreateInstance(t)
                        Return Control
                    End If
                Next
            Next
            Return Nothing
        End Function

        Public Function DeleteView() As Boolean
            If TypeOf Control Is IDisposable Then DirectCast(Control, IDisposable).Dispose()
            Control = Nothing
            SldWorks.Current?.TaskpaneViews.Remove(Me)
            Return True
        End Function
    End Class

End Namespace
