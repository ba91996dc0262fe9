' Stand-in for the CAD host's interop (not the real product): the Document Manager (swdocumentmgr), which reads
' the same document files as the application (CadFile.vb) without the application running.
Imports System.IO
Imports System.Runtime.InteropServices
Imports SolidWorks.Interop.sldworks

Namespace SolidWorks.Interop.swdocumentmgr

    Public Enum SwDmDocumentType
        swDmDocumentUnknown = 0 : swDmDocumentPart = 1 : swDmDocumentAssembly = 2 : swDmDocumentDrawing = 3
    End Enum
    Public Enum SwDmDocumentOpenError
        swDmDocumentOpenErrorNone = 0 : swDmDocumentOpenErrorFail = 1 : swDmDocumentOpenErrorNonSW = 2 : swDmDocumentOpenErrorFileNotFound = 3
    End Enum
    Public Enum swSheetFormatPathResult
        swSheetFormatPath_Success = 0 : swSheetFormatPath_NoSheetFormat = 1 : swSheetFormatPath_SheetNotFound = 2
    End Enum
    Public Enum swSheetPropertiesResult
        swSheetProperties_Success = 0 : swSheetProperties_SheetNotFound = 1
    End Enum
    Public Enum SwDmPreviewError
        swDmPreviewErrorNone = 0 : swDmPreviewErrorNoPreview = 1
    End Enum
    Public Enum SwDmCustomInfoType
        swDmCustomInfoUnknown = 0 : swDmCustomInfoText = 2 : swDmCustomInfoDate = 3 : swDmCustomInfoNumber = 4 : swDmCustomInfoYesOrNo = 5
    End Enum

    <ComVisible(True), ProgId("SwDocumentMgr.SwDMClassFactory")>
    Public Class SwDMClassFactory
        ''' <summary>Any key opens the stand-in (the real key is the maker's and not needed to read these files).</summary>
        Public Function GetApplication(ByVal LicenseKey As String) As Object
            Return New DMApplication()
        End Function
    End Class

    Public Interface SwDMApplication
        Function GetDocument(ByVal FullPathName As String, ByVal DocumentType As Integer, ByVal AllowReadOnly As Boolean, ByRef result As Integer) As SwDMDocument
        Function GetSearchOptionObject() As SwDMSearchOption
    End Interface
    Public Interface SwDMApplication2
        Inherits SwDMApplication
    End Interface
    Public Interface SwDMApplication3
        Inherits SwDMApplication2
    End Interface

    Public Class DMApplication
        Implements SwDMApplication3

        Public Function GetDocument(ByVal FullPathName As String, ByVal DocumentType As Integer, ByVal AllowReadOnly As Boolean, ByRef result As Integer) As SwDMDocument Implements SwDMApplication.GetDocument
            ' A missing file gives swDmDocumentOpenErrorFail in this stub, where the real Document
            ' Manager returns swDmDocumentOpenErrorFileNotFound.
            If String.IsNullOrEmpty(FullPathName) OrElse Not File.Exists(CadFile.HostPath(FullPathName)) Then result = SwDmDocumentOpenError.swDmDocumentOpenErrorFail : Return Nothing
            Dim t = CadFile.TypeOfExtension(FullPathName)
            If t = 0 OrElse (DocumentType <> 0 AndAlso DocumentType <> t) Then result = SwDmDocumentOpenError.swDmDocumentOpenErrorNonSW : Return Nothing
            result = SwDmDocumentOpenError.swDmDocumentOpenErrorNone
            Return New DMDocument(CadFile.Load(FullPathName))
        End Function

        Public Function GetSearchOptionObject() As SwDMSearchOption Implements SwDMApplication.GetSearchOptionObject
            Return New SwDMSearchOption()
        End Function
    End Class

    Public Class SwDMSearchOption
    End Class

    Public Interface SwDMDocument
        ReadOnly Property FullName As String
        Sub CloseDoc()
        ReadOnly Property ConfigurationManager As SwDMConfigurationMgr
        Function GetSheetNames() As Object
        Function GetSheetCount() As Integer
        Function GetSheetFormatPath(ByVal SheetName As String, ByRef FormatPath As String) As swSheetFormatPathResult
        Function GetSheetProperties(ByVal SheetName As String, ByRef Properties As Object) As swSheetPropertiesResult
        Function GetCustomProperty(ByVal FieldName As String, ByRef FieldType As SwDmCustomInfoType) As String
        Function GetAllExternalReferences4(ByVal pSrcOption As SwDMSearchOption, ByRef pBrokenRefVar As Object, ByRef pIsVirtual As Object, ByRef pTimeStamp As Object) As Object
        Function GetViews() As Object
        ReadOnly Property PreviewStreamName As String
    End Interface
    Public Interface SwDMDocument10
        Inherits SwDMDocument
        Function GetPreviewPNGBitmap(ByRef result As SwDmPreviewError) As Object
    End Interface
    Public Interface SwDMDocument12
        Inherits SwDMDocument10
    End Interface
    Public Interface SwDMDocument13
        Inherits SwDMDocument12
    End Interface
    Public Interface SwDMDocument16
        Inherits SwDMDocument13
    End Interface

    ''' <summary>A document as the Document Manager reads it.</summary>
    Public Class DMDocument
        Implements SwDMDocument16

        Friend ReadOnly Data As CadFile

        Friend Sub New(ByVal data As CadFile)
            Me.Data = data
        End Sub

        Public ReadOnly Property FullName As String Implements SwDMDocument.FullName
            Get
                Return Data.Path
            End Get
        End Property

        ''' <summary>
        ''' Empty in this stub: CadFile.Load read the whole file during GetDocument, so nothing is
        ''' left open, while the real call releases the document it holds.
        ''' </summary>
        Public Sub CloseDoc() Implements SwDMDocument.CloseDoc
        End Sub

        Public ReadOnly Property ConfigurationManager As SwDMConfigurationMgr Implements SwDMDocument.ConfigurationManager
            Get
                Return New DMConfigurationMgr(Me)
            End Get
        End Property

        Public Function GetSheetNames() As Object Implements SwDMDocument.GetSheetNames
            If Data.Sheets.Count = 0 Then Return Nothing
            Return Data.Sheets.Select(Function(s) s.Name).ToArray()
        End Function

        Public Function GetSheetCount() As Integer Implements SwDMDocument.GetSheetCount
            Return Data.Sheets.Count
        End Function

        Public Function GetSheetFormatPath(ByVal SheetName As String, ByRef FormatPath As String) As swSheetFormatPathResult Implements SwDMDocument.GetSheetFormatPath
            Dim s = Data.Sheet(SheetName)
            If s Is Nothing Then FormatPath = "" : Return swSheetFormatPathResult.swSheetFormatPath_SheetNotFound
            FormatPath = s.Format
            Return If(s.Format = "", swSheetFormatPathResult.swSheetFormatPath_NoSheetFormat, swSheetFormatPathResult.swSheetFormatPath_Success)
        End Function

        ''' <summary>Paper size code, template code, scale numerator, denominator, first angle, width, height (m).</summary>
        Public Function GetSheetProperties(ByVal SheetName As String, ByRef Properties As Object) As swSheetPropertiesResult Implements SwDMDocument.GetSheetProperties
            Dim s = Data.Sheet(SheetName)
            If s Is Nothing Then Properties = Nothing : Return swSheetPropertiesResult.swSheetProperties_SheetNotFound
            Dim w, h As Double
            ' The scale is always 1:1 and the template code repeats the paper code, whatever the
            ' sheet; the real call reports the sheet's own scale and template.
            CadFile.PaperSize(s.Paper, w, h)
            ' paper size, width, height, scale, scale, first angle (1), template, template visible (1)
            Properties = New Double() {s.Paper, w, h, 1, 1, 0, s.Paper, 1}
            Return swSheetPropertiesResult.swSheetProperties_Success
        End Function

        Public Function GetCustomProperty(ByVal FieldName As String, ByRef FieldType As SwDmCustomInfoType) As String Implements SwDMDocument.GetCustomProperty
            Return DMConfiguration.ReadProp(Data.Props, FieldName, FieldType)
        End Function

        ''' <summary>Full paths of the documents this one references: components of every configuration, view models.</summary>
        Public Function GetAllExternalReferences4(ByVal pSrcOption As SwDMSearchOption, ByRef pBrokenRefVar As Object, ByRef pIsVirtual As Object, ByRef pTimeStamp As Object) As Object Implements SwDMDocument.GetAllExternalReferences4
            Dim l As New List(Of String)
            For Each c In Data.Configs
                For Each k In c.Components
                    Dim p = Data.Resolve(k.File)
                    If Not l.Contains(p, StringComparer.OrdinalIgnoreCase) Then l.Add(p)
                Next
            Next
            For Each s In Data.Sheets
                For Each v In s.Views
                    Dim p = Data.Resolve(v.Model)
                    If p <> "" AndAlso Not l.Contains(p, StringComparer.OrdinalIgnoreCase) Then l.Add(p)
                Next
            Next
            ' pSrcOption is ignored, time stamps are always 0 and no reference is marked virtual
            ' in this stub; the real call uses the search option to find references and reports
            ' their stored time stamps.
            pBrokenRefVar = l.Select(Function(p) CObj(Not File.Exists(p))).ToArray()
            pIsVirtual = l.Select(Function(p) CObj(False)).ToArray()
            pTimeStamp = l.Select(Function(p) CObj(0)).ToArray()
            Return If(l.Count = 0, Nothing, l.ToArray())
        End Function

        Public ReadOnly Property PreviewStreamName As String Implements SwDMDocument.PreviewStreamName
            Get
                Return "PreviewPNG"
            End Get
        End Property

        ''' <summary>The preview of the active configuration (a drawing has none).</summary>
        Public Function GetPreviewPNGBitmap(ByRef result As SwDmPreviewError) As Object Implements SwDMDocument10.GetPreviewPNGBitmap
            Dim c = ConfigurationManager.GetConfigurationByName(Data.Active)
            If c Is Nothing Then result = SwDmPreviewError.swDmPreviewErrorNoPreview : Return Nothing
            Return c.GetPreviewBitmap(result)
        End Function

        Public Function GetViews() As Object Implements SwDMDocument.GetViews
            Dim l As New List(Of Object)
            For Each s In Data.Sheets
                For Each v In s.Views : l.Add(New SwDMView(Data, s, v)) : Next
            Next
            Return If(l.Count = 0, Nothing, l.ToArray())
        End Function
    End Class

    Public Class SwDMView
        Private ReadOnly file As CadFile
        Private ReadOnly sheet As CadSheetData
        Private ReadOnly data As CadViewData
        Friend Sub New(ByVal file As CadFile, ByVal sheet As CadSheetData, ByVal data As CadViewData)
            Me.file = file : Me.sheet = sheet : Me.data = data
        End Sub
        Public ReadOnly Property Name As String
            Get
                Return data.Name
            End Get
        End Property
        ''' <summary>The file name (with extension) of the model the view shows.</summary>
        Public ReadOnly Property ReferencedDocument As String
            Get
                Return Path.GetFileName(file.Resolve(data.Model))
            End Get
        End Property
        Public ReadOnly Property ReferencedConfiguration As String
            Get
                Return data.Config
            End Get
        End Property
    End Class

    Public Interface SwDMConfigurationMgr
        Function GetConfigurationNames() As Object
        Function GetConfigurationByName(ByVal ConfigName As String) As SwDMConfiguration
        Function GetActiveConfigurationName() As String
        Function GetConfigurationCount() As Integer
    End Interface

    Public Class DMConfigurationMgr
        Implements SwDMConfigurationMgr
        Private ReadOnly doc As DMDocument
        Friend Sub New(ByVal doc As DMDocument)
            Me.doc = doc
        End Sub

        Public Function GetConfigurationNames() As Object Implements SwDMConfigurationMgr.GetConfigurationNames
            If doc.Data.Configs.Count = 0 Then Return Nothing
            Return doc.Data.Configs.Select(Function(c) c.Name).ToArray()
        End Function

        Public Function GetConfigurationByName(ByVal ConfigName As String) As SwDMConfiguration Implements SwDMConfigurationMgr.GetConfigurationByName
            If String.IsNullOrEmpty(ConfigName) Then Return Nothing
            Dim c = doc.Data.Config(ConfigName)
            Return If(c Is Nothing, Nothing, New DMConfiguration(doc, c))
        End Function

        Public Function GetActiveConfigurationName() As String Implements SwDMConfigurationMgr.GetActiveConfigurationName
            Return doc.Data.Active
        End Function

        Public Function GetConfigurationCount() As Integer Implements SwDMConfigurationMgr.GetConfigurationCount
            Return doc.Data.Configs.Count
        End Function
    End Class

    Public Interface SwDMConfiguration
        ReadOnly Property Name As String
        Function GetCustomProperty(ByVal FieldName As String, ByRef FieldType As SwDmCustomInfoType) As String
        Function GetPreviewBitmap(ByRef result As SwDmPreviewError) As Object
    End Interface
    Public Interface SwDMConfiguration2
        Inherits SwDMConfiguration
    End Interface
    Public Interface SwDMConfiguration13
        Inherits SwDMConfiguration2
    End Interface

    Public Class DMConfiguration
        Implements SwDMConfiguration13
        Private ReadOnly doc As DMDocument
        Private ReadOnly data As CadConfigData
        Friend Sub New(ByVal doc As DMDocument, ByVal data As CadConfigData)
            Me.doc = doc
            Me.data = data
        End Sub

        Friend Shared Function ReadProp(ByVal list As List(Of String()), ByVal name As String, ByRef type As SwDmCustomInfoType) As String
            Dim p = CadFile.GetProp(list, name)
            If p Is Nothing Then type = SwDmCustomInfoType.swDmCustomInfoUnknown : Return Nothing
            Dim d As Double
            ' The type is guessed from the value: a value that parses as a number gives Number and
            ' anything else gives Text, so Date and YesOrNo never appear; the real Document
            ' Manager reports the type stored with the property.
            type = If(Double.TryParse(p(1), Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, d), SwDmCustomInfoType.swDmCustomInfoNumber, SwDmCustomInfoType.swDmCustomInfoText)
            Return p(1)
        End Function

        Public ReadOnly Property Name As String Implements SwDMConfiguration.Name
            Get
                Return data.Name
            End Get
        End Property

        Public Function GetCustomProperty(ByVal FieldName As String, ByRef FieldType As SwDmCustomInfoType) As String Implements SwDMConfiguration.GetCustomProperty
            Return ReadProp(data.Props, FieldName, FieldType)
        End Function

        ''' <summary>A picture of the document: its kind, file name and configuration drawn on a small bitmap
        ''' (stdole.IPictureDisp, as the host hands previews out).</summary>
        Public Function GetPreviewBitmap(ByRef result As SwDmPreviewError) As Object Implements SwDMConfiguration.GetPreviewBitmap
            result = SwDmPreviewError.swDmPreviewErrorNone
            Dim bmp As New Bitmap(160, 120)
            Using g = Graphics.FromImage(bmp)
                g.Clear(Color.White)
                Dim kind = {"PART", "ASSEMBLY", "DRAWING"}(Math.Max(0, doc.Data.Type - 1))
                g.DrawRectangle(Pens.SteelBlue, 10, 10, 139, 99)
                Using f As New Font(FontFamily.GenericSansSerif, 8)
                    g.DrawString(kind & vbLf & Path.GetFileName(doc.Data.Path) & vbLf & data.Name, f, Brushes.Black, 14, 14)
                End Using
            End Using
            Return New PreviewPicture(bmp)
        End Function
    End Class

    ''' <summary>A preview as an OLE picture; its Handle is a GCHandle to the bitmap, which
    ''' VB6.Support.IPictureDispToImage (stubs/VB6Compat) turns back into the image.</summary>
    Public Class PreviewPicture
        Implements stdole.IPictureDisp
        Public ReadOnly Image As Bitmap
        Private ReadOnly gc As GCHandle

        Public Sub New(ByVal image As Bitmap)
            Me.Image = image
            gc = GCHandle.Alloc(image)
        End Sub

        Public ReadOnly Property Handle As Integer Implements stdole.IPictureDisp.Handle
            Get
                Return CInt(GCHandle.ToIntPtr(gc).ToInt64())
            End Get
        End Property

        Public Property hPal As Integer Implements stdole.IPictureDisp.hPal

        Public ReadOnly Property Type As Short Implements stdole.IPictureDisp.Type
            Get
                Return 1
            End Get
        End Property

        Public ReadOnly Property Width As Integer Implements stdole.IPictureDisp.Width
            Get
                Return Image.Width
            End Get
        End Property

        Public ReadOnly Property Height As Integer Implements stdole.IPictureDisp.Height
            Get
                Return Image.Height
            End Get
        End Property

        ''' <summary>
        ''' Render draws nothing in this stub, unlike an OLE picture, which paints itself onto the
        ''' given device context.
        ''' </summary>
        Public Sub Render(hdc As Integer, x As Integer, y As Integer, cx As Integer, cy As Integer, xSrc As Integer, ySrc As Integer, cxSrc As Integer, cySrc As Integer, prcWBounds As IntPtr) Implements stdole.IPictureDisp.Render
        End Sub
    End Class

End Namespace
