' Walks a SolidWorks assembly's component tree depth first and records its sheet-metal parts in
' the "TablaArbol" table of dataSetArbol. For each unsuppressed child it resolves the path and
' referenced configuration. For a part it then activates that configuration and reads sheet-metal
' status, material, thickness and volume into form-level fields. It then either increments the
' quantity of an existing row with the same path+configuration key or numbers the node and inserts
' a row through InsertarDataRow. Node ids, the parent id and the parent configuration name live in
' fields shared across the recursion, so ids and parent links follow visiting order.
Imports System.IO
Imports SolidWorks.Interop.sldworks
Imports SolidWorks.Interop.swconst

Partial Public Class F_DXF_NEW
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Material of the part being visited; reassigned on each part visit and set to "None" when the
    ''' part reports no material name.
    ''' </summary>
    Dim sMatName As String
    ''' <summary>
    ''' Cursors for the sheet-metal feature scan; as fields they keep the last feature visited after
    ''' each part.
    ''' </summary>
    Dim swFeature As Feature
    Dim swSubFeat As Feature
    ''' <summary>
    ''' VOLUMEN is filled from volumen_texto after CALCULAR_VOLUMEN, and DIMENSIONES is copied into
    ''' Dimensions the same way.
    ''' </summary>
    Public VOLUMEN As Double
    Public volumen_texto As String
    Public DIMENSIONES As String

    ''' <summary>
    ''' Parent code, recomputed for every child from OBTENER_DRAWING_NAME, falling back to the
    ''' parent's file name without extension.
    ''' </summary>
    Public codigo_padre_superior As String

    ''' <summary>
    ''' Inside TraverseComponent2 the parameter of the same name shadows this field, so the
    ''' traversal never reads or writes it.
    ''' </summary>
    Public SWMODEL_PADRE_SUPERIOR As ModelDoc2
    ''' <summary>
    ''' Set to 1 before every insertion; repeats are counted in the table's Qty. column instead.
    ''' </summary>
    Public cantidad As Integer
    Public swconfig_modelo_para_obtener_codigo As SolidWorks.Interop.sldworks.Configuration


    ''' <summary>
    ''' Id of the last node that was not a repeat; the recursive call receives it as its children's
    ''' parent id.
    ''' </summary>
    Dim nodo_padre_con_dibujo As Integer
    Dim nodo_padre As Integer
    ''' <summary>
    ''' Running node counter, incremented once per new path+configuration key and never reset in
    ''' this method, so ids follow depth-first visiting order.
    ''' </summary>
    Dim INDENTIFICADOR_NODO As Integer
    Public configuracion_padre As String

    ''' <summary>
    ''' Configuration looked up on the parent model to build codigo_padre_superior; set before
    ''' recursing into a non-part child, and as a field it still holds what the recursion left there
    ''' once it returns.
    ''' </summary>
    Public nombre_conf_padre_para_obtener_codigo As String

    ''' <summary>
    ''' nLevel drives debug indentation and the one-time setup at level 1; identificador_padre_sup
    ''' is the parent id for rows of direct children; SWMODEL_PADRE_SUPERIOR is the model owning
    ''' those children.
    ''' </summary>
    Sub TraverseComponent2(ByVal swComp As Component2, ByVal nLevel As Long, identificador_padre_sup As Integer, ByVal SWMODEL_PADRE_SUPERIOR As ModelDoc2)
        Dim i As String = " "
        Dim j As Long
        Dim tipo_archivo As String = ""
        Dim swChildComp As Component2
        Dim vChildComp As Object
        Dim codigo_modelo As String
        Dim confi_naMETHODE As String
        Dim drawingname As String
        ' Debug indent is one space plus two per level, e.g. nLevel 2 gives five spaces.
        For j = 0 To nLevel - 1
            i = i + "  "
        Next
        vChildComp = swComp.GetChildren

        '*** Obtenemos el número de componentes del ensamblaje  
        If nLevel = 1 Then

            ' Level 1 only: GetComponents(False) lists components at every depth of the global
            ' starting assembly, and UBound gives count minus one, so 10 components set a progress
            ' maximum of 9.
            Dim cont As Integer = 0
            swAssy = Variables_Globales.swmodel_inicial

            Dim vlista_componentes As Object
            vlista_componentes = DirectCast(swAssy, AssemblyDoc).GetComponents(False)
            Dim LISTA_COMPONENTES() As String
            Try
                ReDim LISTA_COMPONENTES(UBound(vlista_componentes))
            Catch ex As Exception

            End Try

            Try
                MAXIMO_PROGRESS_BAR = UBound(vlista_componentes)
            Catch ex As Exception

            End Try
            Try
                Me.ProgressBar.Maximum = MAXIMO_PROGRESS_BAR 'LISTA DE CONTROL
            Catch ex As Exception

            End Try

        End If

        '*** Recorremos la lista de componentes del ensamblaje  
        For j = 0 To UBound(vChildComp)
            ' Any exception for a child is swallowed here and skips the rest of that child's
            ' steps, including recursion into it.
            Try
                swChildComp = vChildComp(j)
                System.Diagnostics.Debug.Print(i + "+" + swChildComp.Name2 + " <" + swChildComp.ReferencedConfiguration + ">")
                System.Diagnostics.Debug.Print(swChildComp.Name)
                Dim swchildcompmodel2 As ModelDoc2
                Dim swchildcommodel As ModelDoc2

                swchildcompmodel2 = swChildComp.GetModelDoc2
                swchildcommodel = swChildComp.GetModelDoc2

                Try
                    System.Diagnostics.Debug.Print(swchildcompmodel2.GetPathName)
                Catch ex As Exception

                End Try
                Try
                    Dim swparent As Component2
                    Dim codigo_modelo_padre As String
                    swparent = swChildComp.GetParent
                    codigo_modelo_padre = Path.GetFileNameWithoutExtension(swparent.GetPathName)

                Catch ex As Exception

                End Try
                Try
                    cantidad = 1
                Catch ex As Exception

                End Try

                ' Suppressed components and their subtrees add no rows and no quantities.
                If swChildComp.IsSuppressed = True Then
                    Continue For
                End If

                Try
                    fullname = swchildcompmodel2.GetPathName
                Catch ex As Exception

                End Try

                ' Unguarded read: a child without a loaded model throws here, and the outer Catch
                ' drops that child.
                fullname = swchildcompmodel2.GetPathName

                Dim estado_config As String
                estado_config = ""
                ' The referenced configuration is part of the row key, so one file used in two
                ' configurations gives two rows.
                Try
                    estado_config = swChildComp.ReferencedConfiguration
                Catch ex As Exception
                    estado_config = ""
                End Try

                ' filelocation, filenamewithext, Filename and Extension are form-level fields,
                ' assigned only when a path exists.
                If fullname <> "" Then
                    filelocation = Path.GetDirectoryName(fullname)
                    System.Diagnostics.Debug.Print("Carpeta Documento: " + filelocation)
                    filenamewithext = Path.GetFileName(fullname)
                    System.Diagnostics.Debug.Print("filenamewithext: ;" + filenamewithext)
                    Filename = Path.GetFileNameWithoutExtension(fullname)
                    System.Diagnostics.Debug.Print("Filename: ;" + Filename)
                    Extension = LCase(Path.GetExtension(fullname))
                    System.Diagnostics.Debug.Print("Extension: ;" + Extension)
                End If
                ' Extension sets the kind; only "part" triggers the property read below, and
                ' confi_naMETHODE also decides which configuration name is handed to the children.
                Select Case LCase(Extension)
                    Case ".sldasm"
                        tipo_archivo = "assy"
                        confi_naMETHODE = "assy"
                    Case ".sldprt" : tipo_archivo = "part"
                        confi_naMETHODE = "part"
                    Case ".slddrw"
                        tipo_archivo = "draw"
                End Select
                Dim Part As PartDoc
                Dim CustPropMgr As CustomPropertyManager
                Dim Val As String
                Dim ResolvedVal As String
                Dim DimensionCantidad As Integer = 0
                Dim DimensionCounter As Integer = 0
                Dim estado_oculto As Boolean = False

                Dim swModel As ModelDoc2
                Dim swConfMgr As ConfigurationManager

                Dim DimensionsString As String
                Dim DimensionsCantidad As Integer
                Dim DimensionsName As String
                ' Per-child reset, so IsSheetMetal stays "False" for anything but a sheet-metal
                ' part and no child inherits the previous part's values.
                Try
                    IsSheetMetal = "False"
                    Thickness = 0#
                    Material = ""
                    VOLUMEN = 0#
                    Dimensions = ""
                Catch ex As Exception

                End Try

                If confi_naMETHODE = "part" Then
                    Dim var_config As String
                    var_config = swChildComp.ReferencedConfiguration
                    Part = swchildcompmodel2
                    ' Activates the configuration the assembly uses, so bodies, material and
                    ' features are read for it.
                    swchildcompmodel2.ShowConfiguration2(var_config)
                    Dim Bodies As Object
                    Dim Body As Body2
                    ' Visible bodies only; Bodies(0) throws when there are none, which drops the
                    ' child through the outer Catch.
                    Bodies = Part.GetBodies2(CInt(swBodyType_e.swAllBodies), True)
                    Body = Bodies(0)
                    Dim Found As Boolean
                    Found = False
                    ' Stops at the first top-level feature whose type is in the list below, or at
                    ' the first "OneBend" sub-feature of any other feature.
                    swFeature = swchildcommodel.FirstFeature
                    Try
                        Do While Not swFeature Is Nothing
                            System.Diagnostics.Debug.Print(swFeature.Name)
                            System.Diagnostics.Debug.Print(swFeature.GetTypeName())
                            Select Case swFeature.GetTypeName()
                                Case "SMBaseFlange", "SheetMetal", "SM3dBend", "SMMiteredFlange", "ProcessBends", "FlattenBends",
                                     "EdgeFlange", "FlatPattern", "Hem", "Jog", "LoftedBend", "Rip", "CornerFeat"
                                    Found = True
                                    Exit Do
                                Case Else
                                    ' Look for SheetMetal in sub features
                                    swSubFeat = swFeature.GetFirstSubFeature
                                    Do While Not swSubFeat Is Nothing
                                        Dim subtypeName As String
                                        subtypeName = swSubFeat.GetTypeName
                                        Select Case subtypeName
                                            Case "OneBend"
                                                Found = True
                                                GoTo Good_exit
                                        End Select
                                        swSubFeat = swSubFeat.GetNextSubFeature
                                    Loop
                            End Select
                            swFeature = swFeature.GetNextFeature
                        Loop
                    Catch ex As Exception

                    End Try
Good_exit:

                    ' IsSheetMetal holds the string "True" or "False", which is what decides
                    ' insertion further down.
                    If Found = True Then
                        IsSheetMetal = "True"
                    Else
                        IsSheetMetal = "False"
                    End If
                    Dim Mat_db As String
                    Dim Mat_ID As String
                    Dim cam As String
                    ' Material is read for the referenced configuration.
                    sMatName = Part.GetMaterialPropertyName2(var_config, Mat_db)
                    If sMatName = "" Then
                        sMatName = "None"

                    End If

                    Material = sMatName

                    System.Diagnostics.Debug.Print(" Current material is : " + sMatName)

                    ' The loop does not stop at a match, so the last "SheetMetal" feature sets
                    ' Thickness; API lengths are metres, so 0.003 becomes 3 mm.
                    Dim swFeatt As Feature = swchildcommodel.FirstFeature
                    While Not swFeatt Is Nothing
                        If swFeatt.GetTypeName = "SheetMetal" Then
                            Dim swSheetMetalData As SheetMetalFeatureData
                            swSheetMetalData = swFeatt.GetDefinition
                            Thickness = swSheetMetalData.Thickness
                            Dim factor_10 As Double
                            factor_10 = 1000.0#
                            Thickness = Thickness * factor_10
                            System.Diagnostics.Debug.Print(" Thickness is :" + CStr(Thickness) + " mm")
                        End If
                        swFeatt = swFeatt.GetNextFeature
                    End While

                    ' The configuration goes into a global before CALCULAR_VOLUMEN; volumen_texto
                    ' and DIMENSIONES are read right after the call, and the text is converted
                    ' implicitly to Double.
                    Variables_Globales.swConfig = swchildcommodel.GetConfigurationByName(var_config)
                    CALCULAR_VOLUMEN(DirectCast(swchildcommodel, ModelDoc), Variables_Globales.swConfig)
                    VOLUMEN = volumen_texto
                    Dimensions = DIMENSIONES
                End If

                Try
                    ' Duplicate check on full path followed by configuration name, e.g.
                    ' "...\Plate.SLDPRT" + "Default" gives "...\Plate.SLDPRTDefault".
                    Dim dvData As New DataView(dataSetArbol.Tables("TablaArbol"))
                    Dim nombre_pat_ver As String
                    nombre_pat_ver = SWMODEL_PADRE_SUPERIOR.GetPathName
                    Dim cao3 As SolidWorks.Interop.sldworks.Configuration
                    Try
                        ' If this lookup throws, configuracion_padre keeps its earlier value.
                        cao3 = SWMODEL_PADRE_SUPERIOR.GetConfigurationByName(nombre_conf_padre_para_obtener_codigo)
                        configuracion_padre = cao3.Name
                    Catch ex As Exception

                    End Try

                    Try
                        codigo_padre_superior = Path.GetFileNameWithoutExtension(OBTENER_DRAWING_NAME(SWMODEL_PADRE_SUPERIOR, cao3))
                    Catch ex As Exception
                        codigo_padre_superior = Path.GetFileNameWithoutExtension(nombre_pat_ver)
                    End Try

                    ' On a match, Qty. is incremented and copied into Cantidad_en_el_Padre, then
                    ' insertion is skipped; a second Plate in Default turns Qty. 1 into 2.
                    For Each row As DataRowView In dvData
                        If fullname + estado_config = row("NombreNodo").ToString.Trim Then
                            Try
                                Try
                                    'QUIERE DECIR QUE ES UN NODO REPETIDO
                                    Dim Findedrowarray() As DataRow
                                    ' The Select filter needs single quotes doubled, so a file
                                    ' named Rib's.SLDPRT is searched as Rib''s.SLDPRT.
                                    Findedrowarray = dataSetArbol.Tables("TablaArbol").Select("NombreNodo='" + (fullname + estado_config).Replace("'", "''") + "'")
                                    Dim Indice_fila As Integer
                                    Indice_fila = dataSetArbol.Tables("TablaArbol").Rows.IndexOf(Findedrowarray(0))
                                    Dim Findedrow As DataRow
                                    Findedrow = dataSetArbol.Tables("TablaArbol").Rows(Indice_fila)
                                    Dim mycolum As DataColumn
                                    mycolum = dataSetArbol.Tables("TablaArbol").Columns("Cantidad_en_el_Padre")

                                    Dim valor_celda As Object
                                    Try
                                        valor_celda = dataSetArbol.Tables("TablaArbol").Rows(Indice_fila)("Cantidad_en_el_Padre").ToString
                                    Catch ex As Exception

                                    End Try

                                    Try
                                        row("Qty.") = row("Qty.") + 1
                                        row("Cantidad_en_el_Padre") = row("Qty.")

                                    Catch ex As Exception

                                    End Try

                                Catch ex As Exception

                                End Try
                            Catch ex As Exception

                            End Try
                            ' Skips numbering and insertion but still reaches the recursion, so
                            ' children of a repeated subassembly are counted again.
                            GoTo omitir
                        End If

                    Next

                Catch ex As Exception

                End Try
                ' A new key always takes an id, even when no row is inserted for it.
                INDENTIFICADOR_NODO = INDENTIFICADOR_NODO + 1

                Dim ar As Object
                ' A top-level component's Name2 has no "/", so Split gives one element and its
                ' rows get parent id 1; "Sub-1/Plate-1" keeps the id passed in.
                ar = Split(swChildComp.Name2, "/")
                Try
                    If ar.LENGTH = 1 Then
                        identificador_padre_sup = 1
                    Else
                    End If
                Catch ex As Exception

                End Try

                ' Same path+configuration key as the duplicate check, handed to InsertarDataRow.
                Dim padre_kit As String
                padre_kit = fullname + estado_config
                drawingname = ""
                codigo_modelo = ""
                ' Child code is the file name without extension of OBTENER_DRAWING_NAME's result;
                ' both stay empty if that throws.
                Try
                    swconfig_modelo_para_obtener_codigo = swchildcompmodel2.GetConfigurationByName(estado_config)
                    drawingname = OBTENER_DRAWING_NAME(swchildcompmodel2, swconfig_modelo_para_obtener_codigo)
                    codigo_modelo = Path.GetFileNameWithoutExtension(drawingname)

                Catch ex As Exception

                End Try

                Try
                    System.Diagnostics.Debug.Print(SWMODEL_PADRE_SUPERIOR.GetPathName)
                Catch ex As Exception

                End Try
                fullname = swchildcompmodel2.GetPathName
                cantidad = 1

                ' Only sheet-metal parts become rows; assemblies and other parts are still
                ' numbered and traversed.
                If IsSheetMetal = "True" Then
                    Try
                        InsertarDataRow(padre_kit, INDENTIFICADOR_NODO, identificador_padre_sup, estado_config, tipo_archivo, fullname, cantidad, SWMODEL_PADRE_SUPERIOR, configuracion_padre, codigo_modelo, codigo_padre_superior, drawingname, swchildcompmodel2)
                    Catch ex As Exception

                    End Try

                End If
                ' Set whether or not a row was inserted; after a repeat it keeps the previous
                ' node's id.
                nodo_padre_con_dibujo = INDENTIFICADOR_NODO
omitir:

                System.Diagnostics.Debug.Print(swChildComp.Name)
                Try
                    swconfig_modelo_para_obtener_codigo = swchildcompmodel2.GetConfigurationByName(swChildComp.ReferencedConfiguration)
                Catch ex As Exception

                End Try
                ' A part keeps the current parent configuration name; any other kind hands its own
                ' referenced configuration to its children, who look it up on the model passed as
                ' their parent.
                If LCase(confi_naMETHODE) = LCase("PART") Then
                    nombre_conf_padre_para_obtener_codigo = nombre_conf_padre_para_obtener_codigo
                Else
                    Try
                        nombre_conf_padre_para_obtener_codigo = swChildComp.ReferencedConfiguration
                    Catch ex As Exception

                    End Try
                End If

                ' Depth first: a child's whole subtree is numbered before its next sibling, with
                ' swchildcompmodel2 as the new parent model.
                TraverseComponent2(swChildComp, nLevel + 1, nodo_padre_con_dibujo, swchildcompmodel2)
            Catch ex As Exception

            End Try

        Next j

    End Sub

End Class
