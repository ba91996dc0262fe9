' Exports the open SolidWorks document in every output format listed in VECTOR_FORMATO_SALIDA and
' is run from a BackgroundWorker. EXPORTAR_dibujo walks the checked rows of MyListView and
' activates each row's drawing sheet. For each row it then calls exportar, which reads the same
' row through the shared field item. exportar picks the output folder, builds one path per
' extension and sends each extension to a 2D PDF, 3D PDF or plain SaveAs branch. It then closes
' the active document unless it is swmodel_inicial, and the caller afterwards re-activates the
' sheet that was active at the start.
Imports System.IO
Imports SolidWorks.Interop.sldworks
Imports Microsoft.VisualBasic.FileIO
Imports System.ComponentModel
Imports SolidWorks.Interop.swconst


Partial Public Class F_EXPORT_TOOL_V2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When true, a drawing's PDF holds all sheets; otherwise it holds only the currently active
    ''' sheet.
    ''' </summary>
    Private hojas_mismo_archivo As Boolean
    ''' <summary>
    ''' Current ListView row, assigned by the For Each in EXPORTAR_dibujo; exportar reads SubItems 4
    ''' (base file name) and 6 (custom folder) from it, so it must be set before exportar runs.
    ''' </summary>
    Private item As Object
    Private sPathName As String
    ''' <summary>
    ''' Extensions with their leading dot; ".e*" and ".3dpdf" are markers that exportar turns into
    ''' real extensions.
    ''' </summary>
    Private VECTOR_FORMATO_SALIDA() As String
    ''' <summary>
    ''' When false, an existing output file is left untouched.
    ''' </summary>
    Private reemplazar_Archivo As Boolean

#Region "EXPORT"
    Public Sub exportar(ByVal worker As BackgroundWorker, ByVal e As System.ComponentModel.DoWorkEventArgs)
        Dim tipo_de_documento As String 'el de iniciar se queda
        ' Cancellation is checked once before any work and again before each extension.
        If worker.CancellationPending Then
            e.Cancel = True
        Else
            Try

                ' The three folder options are checked in turn, so if several are checked the last
                ' one wins; every result ends in a backslash because the file name is appended
                ' directly.
                If b_seleccionar_ruta.Checked = True Then
                    filelocation = T_nueva_ruta.Text & "\"
                End If
                If b_misma_ubic_doc.Checked = True Then
                    'Obtener el nombre del directorio focal
                    fullname = swmodel.GetPathName
                    filelocation = Path.GetDirectoryName(fullname)
                    ' GetDirectoryName returns no trailing separator except for a root such as
                    ' "C:\", so this check avoids doubling it.
                    If Strings.Right(filelocation, 1) <> "\" Then
                        filelocation += "\"
                    End If

                End If
                If R_ubi_personalizada.Checked = True Then
                    filelocation = item.SubItems.Item(6).Text & "\"
                End If
            Catch ex As Exception
            End Try
            Try

                ' If the chosen folder does not exist, the export falls back to the model's own
                ' folder, e.g. missing target with model C:\Proj\a.slddrw gives C:\Proj\.
                If Directory.Exists(filelocation) Then
                Else
                    'Obtener el nombre del directorio focal
                    fullname = swmodel.GetPathName
                    filelocation = Path.GetDirectoryName(fullname)
                    If Strings.Right(filelocation, 1) <> "\" Then
                        filelocation += "\"
                    End If
                End If
            Catch ex As Exception
            End Try
            Try

                Debug.Print(swmodel.GetPathName)

                Dim swModelExt As ModelDocExtension = Nothing
                swModelExt = swmodel.Extension

                For i = 0 To UBound(VECTOR_FORMATO_SALIDA, 1)
                    If worker.CancellationPending Then
                        e.Cancel = True
                        Exit For
                    End If


                    ' Default path is folder, base name and extension, e.g. "C:\Out\" & "P-100" &
                    ' ".step" gives C:\Out\P-100.step.
                    sPathName = filelocation & item.SubItems.Item(4).Text & VECTOR_FORMATO_SALIDA(i)

                    Select Case VECTOR_FORMATO_SALIDA(i)
                        ' Type 1 becomes .eprt and type 2 .easm; any other type keeps the literal
                        ' ".e*" path.
                        Case ".e*"
                            Select Case swmodel.GetType
                                Case 1
                                    sPathName = filelocation & item.SubItems.Item(4).Text & ".eprt"
                                Case 2
                                    sPathName = filelocation & item.SubItems.Item(4).Text & ".easm"
                            End Select

                        Case ".pdf"

                            GoTo EXPORTAR_PDF

                        Case ".3dpdf"
                            GoTo EXPORTAR_3DPDF

                        Case Else
                            GoTo EXPORTAR_OTROS
                    End Select

                    ' Only the ".e*" case reaches this block; every other extension jumps to a
                    ' labelled section.
                    Try
                        ' A read-only existing file is skipped; a writable one is overwritten only
                        ' when reemplazar_Archivo is set.
                        If File.Exists(sPathName) Then
                            If IsFileReadOnly(sPathName) Then

                            Else
                                If reemplazar_Archivo = True Then
                                    ' 0 and 1 are the numeric values of the current-version and
                                    ' silent options used in the new-file branch.
                                    value = swModelExt.SaveAs(sPathName, 0, 1, Nothing, errors, warnings)
                                End If
                            End If
                        Else

                            boolstatus = swModelExt.SaveAs(sPathName, swSaveAsVersion_e.swSaveAsCurrentVersion, swSaveAsOptions_e.swSaveAsOptions_Silent, Nothing, errors, warnings)

                        End If
                    Catch ex As Exception

                    End Try
                    ' Continue For stops execution from running into the labelled sections, which
                    ' are entered only by GoTo.
                    Continue For
EXPORTAR_PDF:
                    Dim swex As SolidWorks.Interop.sldworks.ExportPdfData
                    ' Fresh PDF export data from the application, switched to 2D output.
                    swex = swApp.GetExportFileData(swExportDataFileType_e.swExportPdfData)
                    swex.ExportAs3D = False
                    value = swex.ExportAs3D

                    Dim iDwgPaperSize As Integer
                    Dim dims As Object
                    Dim idims() As System.Runtime.InteropServices.DispatchWrapper
                    ReDim idims(0 To iDwgPaperSize)
                    Dim swDraw As DrawingDoc
                    ' The PDF section treats swmodel as a drawing only when it is one (type 3); a
                    ' part or assembly is saved with the same 2D data.
                    If swmodel.GetType = 3 Then
                    swDraw = swmodel
                    dims = swDraw.GetSheetNames
                    dims = swDraw.GetSheetNames
                    ' The single-sheet case wraps the current sheet for COM; because
                    ' EXPORTAR_dibujo activates each checked sheet first, this is the row's sheet.
                    If hojas_mismo_archivo Then swex.SetSheets(swExportDataSheetsToExport_e.swExportData_ExportAllSheets, Nothing) Else swex.SetSheets(swExportDataSheetsToExport_e.swExportData_ExportSpecifiedSheets, ObjectArrayToDispatchWrapperArray({swDraw.GetCurrentSheet}))
                    End If

                    Try
                        If File.Exists(sPathName) Then

                            If IsFileReadOnly(sPathName) Then

                            Else
                                If reemplazar_Archivo = True Then
                                    value = swModelExt.SaveAs(sPathName, 0, 0, swex, errors, warnings)
                                End If
                            End If
                        Else

                            value = swmodel.Extension.SaveAs(sPathName, 0, 0, swex, errors, warnings)

                        End If
                    Catch ex As Exception

                    End Try
                    Continue For
EXPORTAR_3DPDF:

                    Dim swexpdf As SolidWorks.Interop.sldworks.ExportPdfData
                    swexpdf = swApp.GetExportFileData(swExportDataFileType_e.swExportPdfData)
                    swexpdf.ExportAs3D = True
                    value = swexpdf.ExportAs3D
                    ' The "-3D" suffix keeps a 3D PDF from overwriting the 2D ".pdf" of the same
                    ' base name, e.g. P-100-3D.pdf.
                    sPathName = filelocation & item.SubItems.Item(4).Text & "-3D" & ".pdf"

                    Try

                        If File.Exists(sPathName) Then

                            If IsFileReadOnly(sPathName) Then

                            Else
                                If reemplazar_Archivo = True Then
                                    value = swModelExt.SaveAs(sPathName, 0, 0, swexpdf, errors, warnings)
                                End If
                            End If
                        Else

                            value = swModelExt.SaveAs(sPathName, 0, 0, swexpdf, errors, warnings)

                        End If
                    Catch ex As Exception

                    End Try

                    Continue For
' Every other extension goes through a plain SaveAs, where SolidWorks chooses the format from the
' extension.
EXPORTAR_OTROS:

                    Try

                        If File.Exists(sPathName) Then

                            If IsFileReadOnly(sPathName) Then

                            Else
                                If reemplazar_Archivo = True Then
                                    value = swModelExt.SaveAs(sPathName, 0, 1, Nothing, errors, warnings)
                                End If
                            End If
                        Else

                            value = swModelExt.SaveAs(sPathName, 0, 1, Nothing, errors, warnings)

                        End If
                    Catch ex As Exception

                    End Try

                Next

                ' The type is recorded before swmodel is replaced by the active document below.
                Select Case swmodel.GetType
                    Case 1
                        tipo_de_documento = "pieza"
                    Case 2
                        tipo_de_documento = "ensamblaje"
                    Case 3
                        tipo_de_documento = "dibujo"
                End Select

                ' From here swmodel is the active document of swapp2, which the close logic
                ' compares with swmodel_inicial.
                swmodel = swapp2.ActiveDoc


                Try

                    ' Paths are compared lowercased so that a difference only in case still counts
                    ' as the initial document; for a type outside 1–3 nothing is closed here.
                    If tipo_de_documento = "ensamblaje" Then
                        If (LCase(swmodel.GetPathName) = LCase(swmodel_inicial.GetPathName)) Then
                        Else
                            swApp.CloseDoc(swmodel.GetPathName)
                        End If

                    End If
                    If tipo_de_documento = "pieza" Then
                        If (LCase(swmodel.GetPathName) = LCase(swmodel_inicial.GetPathName)) Then
                        Else
                            swApp.CloseDoc(swmodel.GetPathName)
                        End If

                    End If
                    If tipo_de_documento = "dibujo" Then
                        If (LCase(swmodel.GetPathName) = LCase(swmodel_inicial.GetPathName)) Then
                        Else
                            swApp.CloseDoc(swmodel.GetPathName)
                        End If

                    End If

                Catch ex As Exception
                End Try

                Try
                    ' With no initial document recorded, the active document is closed.
                    If swmodel_inicial Is Nothing Then
                        swApp.CloseDoc(swmodel.GetPathName)
                    End If
                Catch ex As Exception
                End Try

            Catch ex As Exception
            End Try

        End If
    End Sub
    ''' <summary>
    ''' Runs exportar once per checked ListView row, activating that row's sheet first, then
    ''' restores the sheet that was active at the start.
    ''' </summary>
    Public Sub EXPORTAR_dibujo(ByVal worker As BackgroundWorker, ByVal e As System.ComponentModel.DoWorkEventArgs)
        Try
            Dim lviItem As ListViewItem = Nothing
            Dim swSheet2 As Object = Nothing
            Dim vNames2 As Object = Nothing
            Dim swDraw As DrawingDoc
            Dim swCurrentSheet As Sheet
            Dim vSheetName As String = ""
            swDraw = Nothing

            Try


                ' The current sheet name is kept so that it can be re-activated after the loop.
                swDraw = swmodel
                swSheet = swDraw.GetCurrentSheet
                swCurrentSheet = swDraw.GetCurrentSheet
                vSheetName = swCurrentSheet.GetName()
                Debug.Print("Active sheet name: " & swCurrentSheet.GetName)
            Catch ex As Exception
            End Try

            ' item is the class field, so each iteration hands exportar the current row.
            For Each item In MyListView.Items


                Try

                    If worker.CancellationPending Then
                        e.Cancel = True
                        Exit For
                    End If


                    If item.Checked = True Then

                    Else
                        Continue For
                    End If

                    ' Column 1 holds the sheet name; activating it makes that sheet the current
                    ' one for the PDF single-sheet export.
                    bret = swDraw.ActivateSheet(item.SubItems.Item(1).Text)

                    Try

                        ' A failure in one row is caught here so the loop carries on with the next
                        ' row.
                        exportar(worker, e)

                    Catch ex As Exception
                    End Try

                Catch ex As Exception
                End Try

            Next
            ' Restores the sheet that was active before the loop changed it.
            bret = swDraw.ActivateSheet(vSheetName)

        Catch ex As Exception
        End Try
    End Sub
#End Region

End Class
