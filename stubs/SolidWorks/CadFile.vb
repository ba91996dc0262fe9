' Stand-in for the CAD host's interop (not the real product): the document model that the application
' (sldworks) and the Document Manager (swdocumentmgr) both read and write.
'
' A document is a small plain-text file with the CAD extension (.SLDPRT, .SLDASM, .SLDDRW, in any case; the add-in
' builds lowercase names, so the samples use them). Paths may use \ or /. One item a line,
' "keyword value"; blank lines and lines starting with # are skipped. Lines after "config" belong to that
' configuration, lines after "sheet" to that sheet, until the next "config" or "sheet".
'   type part|assembly|drawing          (also taken from the extension when missing)
'   prop Name=Value                     document custom property (before any config/sheet)
'   config Name                         a configuration; the first one is the active one unless "active" says
'     parent Name                       parent configuration (derived configuration)
'     prop Name=Value                   configuration custom property
'     material Name
'     mass 1.25                         kg          volume 0.00016   m3         density 7850   kg/m3
'     thickness 0.002                   m, sheet-metal thickness (a sheet-metal part has one)
'     size 0.5 0.3 0.002                m, length width height of the bounding box
'     body Name                         a solid body (a sheet-metal body is named as such by "thickness")
'     dim NAME@FEATURE=0.5              a dimension value in m
'     partnosource 1                    where the BOM part number comes from (swBOMPartNumberSource_e; 1 document name)
'     component File.SLDPRT|Config|suppressed|toolbox|fixed     file relative to this document's folder; flags optional
'   active Name                         the active configuration
'   cell B8=3000                        a cell of the document's design table (spreadsheet address)
'   sheet Name                          a drawing sheet
'     paper A3                          A4, A4V, A3, A2, A1, A0, A, AV, B, C, D, E, USER or the size code 0-12
'     format a3 - iso.slddrt            the sheet format file
'     view Name|Model.SLDPRT|Config[|*Isometric[|mode]]   a drawing view of a model (file relative to the drawing's
'                                       folder), its orientation and display mode (swDisplayMode_e, 3 shaded)
'     bom Model.SLDASM|Config           a bill of materials of that model configuration
'     picture File.png|x|y|width|height[|format]   a picture placed on the sheet (m), "format" when in the sheet format
' A file written by an export or print (PDF, DXF, DWG, STEP, ...) is plain text too:
'   exported <format> / source <path> / configuration <name> / sheet <name> (one line per sheet, each followed
'   by the "picture" lines of that sheet).
Imports System.IO
Imports System.Text

Namespace SolidWorks.Interop.sldworks

    Public Class CadComponentData
        Public File As String = ""
        Public Config As String = ""
        Public Suppressed As Boolean
        Public Toolbox As Boolean
        Public Fixed As Boolean
    End Class

    Public Class CadViewData
        Public Name As String = ""
        Public Model As String = ""
        Public Config As String = ""
        Public Orientation As String = ""
        Public Mode As Integer = -1          ' display mode set on the view (swDisplayMode_e), -1 as the model
    End Class

    Public Class CadSheetData
        Public Name As String = ""
        Public Paper As Integer = 8
        Public Format As String = ""
        Public Views As New List(Of CadViewData)
        Public Pictures As New List(Of CadPictureData)
        Public Boms As New List(Of String())
    End Class

    Public Class CadPictureData
        Public File As String = ""
        Public X, Y, Width, Height As Double
        Public InFormat As Boolean

        Public Overrides Function ToString() As String
            Return File & "|" & CadFile.Str(X) & "|" & CadFile.Str(Y) & "|" & CadFile.Str(Width) & "|" & CadFile.Str(Height) & If(InFormat, "|format", "")
        End Function
    End Class

    Public Class CadConfigData
        Public Name As String = ""
        Public Parent As String = ""
        Public Props As New List(Of String())
        Public Material As String = ""
        Public Mass, Volume, Density, Thickness As Double
        Public Bodies As New List(Of String)
        Public Dims As New List(Of String())
        Public Size As Double() = {0, 0, 0}
        Public Components As New List(Of CadComponentData)
        Public PartNoSource As Integer = 1
    End Class

    ''' <summary>One document file of the stand-in: read, changed and written back.</summary>
    Public Class CadFile
        Public Path As String = ""
        Public Type As Integer          ' 1 part, 2 assembly, 3 drawing (swDocumentTypes_e)
        Public Props As New List(Of String())
        Public Configs As New List(Of CadConfigData)
        Public Sheets As New List(Of CadSheetData)
        Public Active As String = ""
        Public Table As New List(Of String())   ' design-table cells: address, value

        Private Shared ReadOnly PaperNames As String() = {"A", "AV", "B", "C", "D", "E", "A4", "A4V", "A3", "A2", "A1", "A0", "USER"}

        Public Shared Function TypeOfExtension(ByVal path As String) As Integer
            Select Case IO.Path.GetExtension(path).ToUpperInvariant()
                Case ".SLDPRT" : Return 1
                Case ".SLDASM" : Return 2
                Case ".SLDDRW" : Return 3
            End Select
            Return 0
        End Function

        Public Shared Function Load(ByVal path As String) As CadFile
            path = HostPath(path)
            Dim f As New CadFile With {.Path = path, .Type = TypeOfExtension(path)}
            Dim cfg As CadConfigData = Nothing, sh As CadSheetData = Nothing
            For Each raw In File.ReadAllLines(path)
                Dim line = raw.Trim()
                If line = "" OrElse line.StartsWith("#") Then Continue For
                Dim sp = line.IndexOf(" "c)
                Dim key = If(sp < 0, line, line.Substring(0, sp)).ToLowerInvariant()
                Dim v = If(sp < 0, "", line.Substring(sp + 1).Trim())
                Select Case key
                    Case "type" : f.Type = Array.IndexOf({"part", "assembly", "drawing"}, v.ToLowerInvariant()) + 1
                    Case "config" : cfg = New CadConfigData With {.Name = v} : f.Configs.Add(cfg) : sh = Nothing
                    Case "sheet" : sh = New CadSheetData With {.Name = v} : f.Sheets.Add(sh) : cfg = Nothing
                    Case "active" : f.Active = v
                    Case "cell" : SetProp(f.Table, Before(v, "="), After(v, "="))
                    Case "prop" : SetProp(If(cfg Is Nothing, f.Props, cfg.Props), Before(v, "="), After(v, "="))
                    Case "paper" : If sh IsNot Nothing Then sh.Paper = PaperCode(v)
                    Case "format" : If sh IsNot Nothing Then sh.Format = v
                    Case "view"
                        Dim p = v.Split("|"c)
                        If sh IsNot Nothing Then sh.Views.Add(New CadViewData With {.Name = p(0), .Model = If(p.Length > 1, p(1), ""), .Config = If(p.Length > 2, p(2), ""),
                                                                                   .Orientation = If(p.Length > 3, p(3), ""), .Mode = If(p.Length > 4, CInt(Num(p(4))), -1)})
                    Case "bom"
                        Dim p = (v & "|").Split("|"c)
                        If sh IsNot Nothing Then sh.Boms.Add({p(0), p(1)})
                    Case "picture"
                        Dim p = (v & "||||").Split("|"c)
                        If sh IsNot Nothing Then sh.Pictures.Add(New CadPictureData With {.File = p(0), .X = Num(p(1)), .Y = Num(p(2)), .Width = Num(p(3)), .Height = Num(p(4)), .InFormat = p(5).Trim() = "format"})
                    Case Else
                        If cfg Is Nothing Then cfg = f.EnsureConfig()
                        Select Case key
                            Case "parent" : cfg.Parent = v
                            Case "material" : cfg.Material = v
                            Case "mass" : cfg.Mass = Num(v)
                            Case "volume" : cfg.Volume = Num(v)
                            Case "density" : cfg.Density = Num(v)
                            Case "thickness" : cfg.Thickness = Num(v)
                            Case "size" : cfg.Size = v.Split(" "c).Where(Function(x) x <> "").Select(Function(x) Num(x)).Concat({0.0, 0.0, 0.0}).Take(3).ToArray()
                            Case "body" : cfg.Bodies.Add(v)
                            Case "partnosource" : cfg.PartNoSource = CInt(Num(v))
                            Case "dim" : SetProp(cfg.Dims, Before(v, "="), After(v, "="))
                            Case "component"
                                Dim p = v.Split("|"c)
                                Dim c As New CadComponentData With {.File = p(0), .Config = If(p.Length > 1, p(1), "")}
                                For k = 2 To p.Length - 1
                                    If p(k).Trim().ToLowerInvariant() = "suppressed" Then c.Suppressed = True
                                    If p(k).Trim().ToLowerInvariant() = "toolbox" Then c.Toolbox = True
                                    If p(k).Trim().ToLowerInvariant() = "fixed" Then c.Fixed = True
                                Next
                                cfg.Components.Add(c)
                        End Select
                End Select
            Next
            If f.Type <> 3 Then f.EnsureConfig()
            If f.Active = "" AndAlso f.Configs.Count > 0 Then f.Active = f.Configs(0).Name
            Return f
        End Function

        ''' <summary>The configuration of that name (the active one for ""); made when the file has none.</summary>
        Public Function Config(ByVal name As String) As CadConfigData
            If String.IsNullOrEmpty(name) Then name = Active
            For Each c In Configs
                If String.Equals(c.Name, name, StringComparison.OrdinalIgnoreCase) Then Return c
            Next
            If Configs.Count > 0 AndAlso String.IsNullOrEmpty(name) Then Return Configs(0)
            Return Nothing
        End Function

        ''' <summary>The active configuration; a part or assembly without any gets "Default".</summary>
        Public Function EnsureConfig() As CadConfigData
            If Configs.Count = 0 Then Configs.Add(New CadConfigData With {.Name = "Default"}) : Active = "Default"
            Return Config("")
        End Function

        Public Function Sheet(ByVal name As String) As CadSheetData
            For Each s In Sheets
                If String.Equals(s.Name, name, StringComparison.OrdinalIgnoreCase) Then Return s
            Next
            Return Nothing
        End Function

        ''' <summary>A path written in this file, made absolute against the file's folder.</summary>
        Public Function Resolve(ByVal p As String) As String
            If String.IsNullOrEmpty(p) Then Return ""
            p = p.Replace("\"c, IO.Path.DirectorySeparatorChar)
            If IO.Path.IsPathRooted(p) OrElse String.IsNullOrEmpty(Path) Then Return HostPath(p)
            Return HostPath(IO.Path.Combine(IO.Path.GetDirectoryName(Path), p))
        End Function

        Public Sub Save(ByVal target As String)
            Dim sb As New StringBuilder()
            sb.AppendLine("type " & {"part", "assembly", "drawing"}(Math.Max(0, Type - 1)))
            For Each p In Props : sb.AppendLine("prop " & p(0) & "=" & p(1)) : Next
            For Each c In Configs
                sb.AppendLine("config " & c.Name)
                If c.Parent <> "" Then sb.AppendLine("parent " & c.Parent)
                For Each p In c.Props : sb.AppendLine("prop " & p(0) & "=" & p(1)) : Next
                If c.Material <> "" Then sb.AppendLine("material " & c.Material)
                If c.Mass <> 0 Then sb.AppendLine("mass " & Str(c.Mass))
                If c.Volume <> 0 Then sb.AppendLine("volume " & Str(c.Volume))
                If c.Density <> 0 Then sb.AppendLine("density " & Str(c.Density))
                If c.Thickness <> 0 Then sb.AppendLine("thickness " & Str(c.Thickness))
                If c.Size.Any(Function(x) x <> 0) Then sb.AppendLine("size " & String.Join(" ", c.Size.Select(Function(x) Str(x))))
                For Each b In c.Bodies : sb.AppendLine("body " & b) : Next
                If c.PartNoSource <> 1 Then sb.AppendLine("partnosource " & c.PartNoSource)
                For Each d In c.Dims : sb.AppendLine("dim " & d(0) & "=" & d(1)) : Next
                For Each k In c.Components
                    sb.AppendLine("component " & k.File & "|" & k.Config & If(k.Suppressed, "|suppressed", "") & If(k.Toolbox, "|toolbox", "") & If(k.Fixed, "|fixed", ""))
                Next
            Next
            If Active <> "" AndAlso Type <> 3 Then sb.AppendLine("active " & Active)
            For Each c In Table : sb.AppendLine("cell " & c(0) & "=" & c(1)) : Next
            For Each s In Sheets
                sb.AppendLine("sheet " & s.Name)
                sb.AppendLine("paper " & PaperNames(Math.Min(Math.Max(s.Paper, 0), 12)))
                If s.Format <> "" Then sb.AppendLine("format " & s.Format)
                For Each v In s.Views : sb.AppendLine("view " & v.Name & "|" & v.Model & "|" & v.Config & "|" & v.Orientation & If(v.Mode >= 0, "|" & v.Mode, "")) : Next
                For Each p In s.Pictures : sb.AppendLine("picture " & p.ToString()) : Next
                For Each b In s.Boms : sb.AppendLine("bom " & b(0) & "|" & b(1)) : Next
            Next
            target = HostPath(target)
            Dim dir = IO.Path.GetDirectoryName(target)
            If dir <> "" Then Directory.CreateDirectory(dir)
            File.WriteAllText(target, sb.ToString())
        End Sub

        ''' <summary>Writes an exported or printed file: what was exported, from where, in what format.</summary>
        Public Shared Sub WriteExport(ByVal target As String, ByVal format As String, ByVal source As String, ByVal config As String, ByVal sheets As IEnumerable(Of String), Optional ByVal more As String = "")
            Dim sb As New StringBuilder()
            sb.AppendLine("exported " & format)
            sb.AppendLine("source " & source)
            If Not String.IsNullOrEmpty(config) Then sb.AppendLine("configuration " & config)
            If sheets IsNot Nothing Then
                For Each s In sheets : sb.AppendLine("sheet " & s) : Next
            End If
            If more <> "" Then sb.AppendLine(more)
            target = HostPath(target)
            Dim dir = IO.Path.GetDirectoryName(target)
            If dir <> "" Then Directory.CreateDirectory(dir)
            File.WriteAllText(target, sb.ToString())
        End Sub

        ''' <summary>A path as this machine has it: the host takes \ and / as separators and does not mind the
        ''' case of names, so an existing file or folder is found whatever the case it is written in.</summary>
        Public Shared Function HostPath(ByVal p As String) As String
            If String.IsNullOrEmpty(p) Then Return ""
            If IO.Path.DirectorySeparatorChar = "/"c Then p = p.Replace("\"c, "/"c)
            p = IO.Path.GetFullPath(p)
            If File.Exists(p) OrElse Directory.Exists(p) Then Return p
            Dim dir = IO.Path.GetDirectoryName(p)
            If String.IsNullOrEmpty(dir) Then Return p
            dir = HostPath(dir)
            If Directory.Exists(dir) Then
                For Each e In Directory.GetFileSystemEntries(dir)
                    If String.Equals(IO.Path.GetFileName(e), IO.Path.GetFileName(p), StringComparison.OrdinalIgnoreCase) Then Return e
                Next
            End If
            Return IO.Path.Combine(dir, IO.Path.GetFileName(p))
        End Function

        Public Shared Function GetProp(ByVal list As List(Of String()), ByVal name As String) As String()
            For Each p In list
                If String.Equals(p(0), name, StringComparison.OrdinalIgnoreCase) Then Return p
            Next
            Return Nothing
        End Function

        Public Shared Sub SetProp(ByVal list As List(Of String()), ByVal name As String, ByVal value As String)
            Dim p = GetProp(list, name)
            If p Is Nothing Then list.Add({name, value}) Else p(1) = value
        End Sub

        Public Shared Function PaperCode(ByVal v As String) As Integer
            Dim n As Integer
            If Integer.TryParse(v, n) Then Return n
            Dim k = Array.IndexOf(PaperNames, v.Trim().ToUpperInvariant())
            Return If(k < 0, 12, k)
        End Function

        ''' <summary>Width and height in m of a paper size code (ISO A sizes; letter sizes for A-E).</summary>
        Public Shared Sub PaperSize(ByVal code As Integer, ByRef w As Double, ByRef h As Double)
            Dim s As Double(,) = {{0.2794, 0.2159}, {0.2159, 0.2794}, {0.4318, 0.2794}, {0.5588, 0.4318}, {0.8636, 0.5588}, {1.1176, 0.8636},
                                  {0.297, 0.21}, {0.21, 0.297}, {0.42, 0.297}, {0.594, 0.42}, {0.841, 0.594}, {1.189, 0.841}, {0.42, 0.297}}
            Dim k = Math.Min(Math.Max(code, 0), 12)
            w = s(k, 0) : h = s(k, 1)
        End Sub

        Public Shared Function Num(ByVal v As String) As Double
            Dim d As Double
            Double.TryParse(v.Trim(), Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, d)
            Return d
        End Function

        Public Shared Function Str(ByVal d As Double) As String
            Return d.ToString("R", Globalization.CultureInfo.InvariantCulture)
        End Function

        Private Shared Function Before(ByVal s As String, ByVal sep As String) As String
            Dim k = s.IndexOf(sep)
            Return If(k < 0, s, s.Substring(0, k)).Trim()
        End Function

        Private Shared Function After(ByVal s As String, ByVal sep As String) As String
            Dim k = s.IndexOf(sep)
            Return If(k < 0, "", s.Substring(k + 1)).Trim()
        End Function
    End Class

End Namespace
