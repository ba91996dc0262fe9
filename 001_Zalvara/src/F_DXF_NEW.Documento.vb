Imports SolidWorks.Interop.sldworks
Imports SolidWorks.Interop.swconst

Partial Public Class F_DXF_NEW
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer
    Private iniciado As Boolean 'False mientras el diseñador pone las casillas

    Public Sub New()
        InitializeComponent()
        ' Set only after InitializeComponent, so the check_bit CheckedChanged events raised while
        ' the designer restores the boxes recompute the bits but do not save settings.
        iniciado = True
        ' The list holds only the parts read from the model; B_todas/B_NINGUNA tick every row, a new-row line included.
        DataGridView1.AllowUserToAddRows = False
    End Sub

    ' Una pieza es de chapa si tiene alguna operación de chapa.
    Public Function SABER_SI_ES_CHAPA(ByVal swModel As ModelDoc2) As Boolean
        ' Only top-level features are walked, with no sub-features; the first matching type
        ' returns True, and a part with no features returns False.
        Dim swFeat As Feature = swModel.FirstFeature
        Do While Not swFeat Is Nothing
            Select Case swFeat.GetTypeName
                Case "SheetMetal", "SMBaseFlange", "FlatPattern", "FlattenBends", "ProcessBends", "SM3dBend", "SMMiteredFlange", "EdgeFlange", "LoftedBend"
                    Return True
            End Select
            swFeat = swFeat.GetNextFeature
        Loop
        Return False
    End Function

    Private Sub CrearDataSet()
        ' A new DataSet replaces any earlier one on each call. Check is added first, which is why
        ' the grid handlers treat cell 0 as the tick column.
        dataSetArbol = New DataSet()
        Dim tabla As DataTable = dataSetArbol.Tables.Add("TablaArbol")
        tabla.Columns.Add("Check", GetType(Boolean))
        ' Columns added without a type hold strings. InsertarDataRow writes names such as
        ' "SWconfigname" and "Doctype", which still resolve because DataTable column lookup
        ' ignores case.
        For Each columna As String In {"Id", "NombreNodo", "IdentificadorNodo", "IdentificadorPadre", "FileName", "SWconfigName", "NºDrawing", "DocType", "FullName", "IsSheetMetal"}
            tabla.Columns.Add(columna)
        Next
        tabla.Columns.Add("Thickness", GetType(Double))
        tabla.Columns.Add("Material")
        tabla.Columns.Add("Volumen", GetType(Double))
        tabla.Columns.Add("Dimensions")
        tabla.Columns.Add("Weight", GetType(Double))
        tabla.Columns.Add("Qty.", GetType(Integer))
        For Each columna As String In {"Cantidad_en_el_Padre", "Código_Padre", "Configuracion_Padre", "DrawingFullName"}
            tabla.Columns.Add(columna)
        Next
    End Sub

    ' Recorre el ensamblaje activo desde su componente raíz (nodo 1).
    Sub cargar_documento_Activo()
        ' The node counter starts at 1 for the root component before the traversal numbers its
        ' children.
        INDENTIFICADOR_NODO = 1
        ' The parent configuration name comes from swConf, so swConf must be set before this call.
        nombre_conf_padre_para_obtener_codigo = swConf.Name
        TraverseComponent2(swConf.GetRootComponent3(True), 1, 1, swModel)
    End Sub

    Sub CALCULAR_VOLUMEN(ByVal swModel As ModelDoc2, ByVal swConfig As SolidWorks.Interop.sldworks.Configuration)
        ' CALCULAR_VOLUMEN in Funciones leaves its results in Funciones fields. They are copied
        ' here, after the call, into the form fields that PIEZA then reads.
        Funciones.CALCULAR_VOLUMEN(swModel, swConfig)
        volumen_texto = Funciones.volumen_texto
        DIMENSIONES = Funciones.DIMENSIONES
    End Sub

    ' Opciones de exportación de la chapa: check_bitN vale 2^(N-1).
    Sub sumar_bits()
        Dim bits() As CheckBox = {check_bit1, check_bit2, check_bit3, check_bit4, check_bit5, check_bit6, check_bit7}
        SheetMetalOptions = 0
        For n As Integer = 0 To bits.Length - 1
            ' Example: with check_bit1 and check_bit3 ticked, 1 + 4 gives 5. With none ticked the
            ' result is 0, and the highest value is 127.
            If bits(n).Checked Then SheetMetalOptions += 1 << n
        Next
    End Sub

    ' Plano nuevo con las 3 vistas a escala 1:1 de la configuración, guardado como dxf/dwg y cerrado.
    Sub CREAR_3_VISTAS_DXF(ByVal swModelPieza As ModelDoc2, ByVal configname As String, ByVal ruta As String)
        Dim errores, avisos As Integer
        ' The drawing comes from the template in the default-drawing user preference.
        Dim swDraw As DrawingDoc = swApp.NewDocument(swApp.GetUserPreferenceStringValue(swUserPreferenceStringValue_e.swDefaultTemplateDrawing), 0, 0, 0)
        swDraw.Create3rdAngleViews2(swModelPieza.GetPathName)
        ' The first view of a drawing is the sheet itself, so the walk starts at the next one and
        ' sets only the model views.
        Dim swView As View = swDraw.GetFirstView.GetNextView
        Do While swView IsNot Nothing
            swView.ReferencedConfiguration = configname
            swView.ScaleDecimal = 1
            swView = swView.GetNextView
        Loop
        Dim swDrawModel As ModelDoc2 = swDraw
        ' SaveAs picks the output format from the extension of ruta, so the caller chooses dxf or
        ' dwg by the file name.
        swDrawModel.Extension.SaveAs(ruta, swSaveAsVersion_e.swSaveAsCurrentVersion, swSaveAsOptions_e.swSaveAsOptions_Silent, Nothing, errores, avisos)
        ' The drawing is closed by title without being saved as a drawing file, so only the
        ' exported file remains.
        swApp.CloseDoc(swDrawModel.GetTitle)
    End Sub

    Private Sub B_SALIR_Click(sender As Object, e As EventArgs) Handles B_SALIR.Click
        Me.Close()
    End Sub

    Private Sub BrowseButton_Click(sender As Object, e As EventArgs) Handles BrowseButton.Click
        Dim _folderDialog As New FolderBrowserDialog
        _folderDialog.ShowNewFolderButton = True
        ' T_nueva_ruta changes only when the dialog returns OK.
        If _folderDialog.ShowDialog() = DialogResult.OK Then T_nueva_ruta.Text = _folderDialog.SelectedPath
    End Sub

    ' Cada casilla rehace los bits; las dos que lee la carga se guardan (no las que pone el diseñador).
    Private Sub check_bits_CheckedChanged(sender As Object, e As EventArgs) Handles check_bit1.CheckedChanged, check_bit2.CheckedChanged, check_bit3.CheckedChanged, check_bit4.CheckedChanged, check_bit5.CheckedChanged, check_bit6.CheckedChanged, check_bit7.CheckedChanged
        sumar_bits()
        ' sumar_bits runs before this check, so SheetMetalOptions already matches the boxes during
        ' designer setup.
        If Not iniciado Then Exit Sub
        If sender Is check_bit1 Then My.Settings.check_options = check_bit1.Checked : My.Settings.Save()
        If sender Is check_bit2 Then My.Settings.Check_export_archivo_unico = check_bit2.Checked : My.Settings.Save()
    End Sub

    Private Sub GroupBox6_Enter(sender As Object, e As EventArgs) Handles GroupBox6.Enter
    End Sub

End Class
