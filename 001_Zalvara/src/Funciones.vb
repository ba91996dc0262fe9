Imports System.IO
Imports System.Runtime.InteropServices
Imports SolidWorks.Interop.sldworks
Imports SolidWorks.Interop.swconst

' Funciones genericas que llaman varios formularios y el panel.
Public Module Funciones

    ''' <summary>
    ''' Filled by CALCULAR_VOLUMEN(model, config) and read back by the parameterless
    ''' CALCULAR_VOLUMEN for its message, so both subs share these values.
    ''' </summary>
    Public volumen_texto As String
    Public DIMENSIONES As String

    Public Function Verificar_Existe(ByVal ruta As String) As Boolean
        Return File.Exists(ruta)
    End Function

    ' Número de plano de la configuración, según el origen del número de pieza de la lista de materiales.
    Public Function obtener_numero_de_plano(ByVal swmodel As ModelDoc2, ByVal config As Configuration) As String
        ' The BOM part number source of the configuration picks the name. A parent source recurses
        ' up the configuration tree, and any source not listed falls through to the file name.
        Select Case config.BOMPartNoSource
            Case swBomPartNoSource_e.swConfiguration : Return config.Name
            Case swBomPartNoSource_e.swAlternateConfiguration : Return config.AlternateName
            Case swBomPartNoSource_e.swParentConfiguration : Return obtener_numero_de_plano(swmodel, config.GetParent)
        End Select
        ' A model saved as C:\obra\soporte.SLDPRT gives "soporte".
        Return Path.GetFileNameWithoutExtension(swmodel.GetPathName)
    End Function

    Public Function ObjectArrayToDispatchWrapperArray(ByVal Objects() As Object) As DispatchWrapper()
        ' The result has the same bounds as the input, so the index of each object is kept.
        Dim DispAry(Objects.GetUpperBound(0)) As DispatchWrapper
        For i As Integer = 0 To Objects.GetUpperBound(0)
            DispAry(i) = New DispatchWrapper(Objects(i))
        Next
        Return DispAry
    End Function

    Public Function GetDataTableFromDGV(ByVal dgv As DataGridView) As DataTable
        ' Columns are added by name only, so each is created as a String column.
        Dim dt As New DataTable("TablaArbol")
        For Each column As DataGridViewColumn In dgv.Columns
            dt.Columns.Add(column.Name)
        Next
        For Each row As DataGridViewRow In dgv.Rows
            ' Skips the grid's empty row for new entries, which holds no data.
            If row.IsNewRow Then Continue For
            Dim dr As DataRow = dt.NewRow()
            For Each column As DataGridViewColumn In dgv.Columns
                dr(column.Name) = row.Cells(column.Index).Value
            Next
            dt.Rows.Add(dr)
        Next
        Return dt
    End Function

    ' Volumen y dimensiones del documento activo (botón del panel).
    Public Sub CALCULAR_VOLUMEN()
        Dim swModel As ModelDoc2 = swapp2.ActiveDoc
        CALCULAR_VOLUMEN(swModel, swModel.GetActiveConfiguration)
        respuesta = swapp2.SendMsgToUser2("Volumen: " & volumen_texto & " mm3" & vbCrLf & "Dimensiones: " & DIMENSIONES & " mm", swMessageBoxIcon_e.swMbInformation, swMessageBoxBtn_e.swMbOk)
    End Sub

    ' Volumen (mm3) y caja envolvente (mm, largo >= ancho >= alto) de la configuración.
    Public Sub CALCULAR_VOLUMEN(ByVal swModel As ModelDoc2, ByVal swConfig As Configuration)
        ' Showing the configuration first makes the mass properties and box below measure that
        ' configuration. With Nothing, the current one is measured.
        If swConfig IsNot Nothing Then swModel.ShowConfiguration2(swConfig.Name)
        Dim swMassProp As MassProperty = swModel.Extension.CreateMassProperty()
        ' Volume comes in cubic metres, so 0.000001 m3 times 1e9 gives 1000 mm3.
        volumen_texto = CStr(Math.Round(swMassProp.Volume * 1000000000.0, 2))
        Dim box As Object
        If swModel.GetType = swDocumentTypes_e.swDocPART Then box = CType(swModel, PartDoc).GetPartBox(True) Else box = CType(swModel, AssemblyDoc).GetBox(0)
        ' Box holds the min corner, then the max corner, in metres. Extents of 0.2, 0.05 and 0.1 m
        ' give 200, 50 and 100 mm.
        Dim d() As Double = {Math.Round((box(3) - box(0)) * 1000, 2), Math.Round((box(4) - box(1)) * 1000, 2), Math.Round((box(5) - box(2)) * 1000, 2)}
        Array.Sort(d)
        ' After the ascending sort, 50, 100, 200 gives largo 200, ancho 100 and alto 50.
        largo = d(2) : ancho = d(1) : alto = d(0)
        DIMENSIONES = largo & " x " & ancho & " x " & alto
    End Sub

End Module
