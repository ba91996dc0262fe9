''' <summary>
''' Replaces the sheet format of every sheet in the active SolidWorks drawing whose format matches
''' the current sheet's format, using two text files under the user's application data folder. One
''' file gives the folder holding the format files and the other maps old format names to new ones.
''' CAMBIO_FORMATO_ZENTEVEL checks that a drawing is active, reads both files through leer_rutas,
''' looks up the replacement, then calls SetupSheet5 for each matching sheet and rebuilds.
''' Module-level fields carry the drawing, sheet, file lines and loop counter between these steps.
''' opciones_formatos_zentevel reopens the options form.
''' </summary>
Module ZENTEVEL

    Public form_Opciones_Zentevel As New F_Opciones_Zentevel
    ''' <summary>
    ''' Each line has the form "current format name;replacement format name", split on ";" in the
    ''' lookup further down.
    ''' </summary>
    Private TABLA_CRUZADA_formatos_REEMPLAZAR As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & " \ZalvaRa\Tipos formatos Zentevel.txt"
    ''' <summary>
    ''' Only the first line is read, as the folder that holds the .slddrt format files.
    ''' </summary>
    Private ruta_sw_formatos As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & " \ZalvaRa\Ruta sw formatos Zentevel.txt"

    ''' <summary>
    ''' Filled by leer_rutas for both files in turn, so it holds the format folder first and the
    ''' cross-table lines afterwards.
    ''' </summary>
    Private datos_RUTAS() As String
    Private datos_TABLA_CRUZADA() As String



    Private swDraw As SolidWorks.Interop.sldworks.DrawingDoc
    Private swSheet As SolidWorks.Interop.sldworks.Sheet

    Private vSheetNames As Object
    Private vSheetProperties As Object

    Private sTemplateName As String
    ''' <summary>
    ''' Shared loop counter for both the table lookup and the sheet loop.
    ''' </summary>
    Private i As Integer
    Private lErrors As Long
    Private lWarnings As Long

    Sub CAMBIO_FORMATO_ZENTEVEL()

        swApp = swapp2
        swmodel = swApp.ActiveDoc

        If swmodel Is Nothing Then
            respuesta = swApp.SendMsgToUser2("NO EXISTE DOCUMENTO ACTIVO.", swMbQuestion, swMbOk)

            Exit Sub

        Else

            ' Only drawings have sheets and formats, so any other document type stops here with a
            ' message.
            If swmodel.GetType <> swDocDrawing Then
                respuesta = swApp.SendMsgToUser2("ESTA FUNCIÓN SÓLO ES APLICABLE A PLANOS.", swMbQuestion, swMbOk)
                Exit Sub
            Else
                swDraw = swmodel
            End If
        End If

        Dim RUTA_PLAN As String = ""

        ' Get the current sheet
        swmodel = swApp.ActiveDoc
        swDraw = swmodel
        ' The format of this sheet decides which sheets get replaced in the loop below.
        swSheet = swDraw.GetCurrentSheet

        If My.Computer.FileSystem.FileExists(TABLA_CRUZADA_formatos_REEMPLAZAR) = False Then
            respuesta = swApp.SendMsgToUser2("No esta definido los formatos a reemplazar, ejecute las opciones", swMbQuestion, swMbOk)
            Exit Sub
        Else

            If My.Computer.FileSystem.FileExists(ruta_sw_formatos) = False Then
                respuesta = swApp.SendMsgToUser2("No esta definida la ruta de los formatos, ejecute las opciones", swMbQuestion, swMbOk)
                Exit Sub
            Else

                Dim RUTA_FORMATOS As String = ""
                Try
                    ' Only the first line is used as the formats folder. A read error shows a message
                    ' and stops.
                    leer_rutas((ruta_sw_formatos))
                    RUTA_FORMATOS = datos_RUTAS(0)
                    Debug.Print(RUTA_FORMATOS)
                Catch ex As Exception
                    respuesta = swApp.SendMsgToUser2("No se puede leer la ruta de los formatos, ejecute las opciones", swMbStop, swMbOk)
                    Exit Sub
                End Try

                Try
                    ' A read failure is swallowed here; if the array stays empty, UBound in the
                    ' lookup throws, the catch leaves the name empty, and the method exits.
                    leer_rutas((TABLA_CRUZADA_formatos_REEMPLAZAR))
                    datos_TABLA_CRUZADA = datos_RUTAS
                Catch ex As Exception

                End Try

                ' These values are only printed for debugging; the replacement reads
                ' GetProperties2 again for each sheet.
                vSheetProperties = swSheet.GetProperties
                Dim sheetName As String = swSheet.GetName
                Debug.Print("Name = " & sheetName)
                Debug.Print("  TemplateName              = " & swSheet.GetTemplateName)
                Dim scale1 As Object = vSheetProperties(0)
                Debug.Print("  PaperSize                 = " & scale1)
                Dim type As Object = vSheetProperties(1)
                Debug.Print("  TemplateIn                = " & type)
                Dim scale2 As Object = vSheetProperties(2)
                Debug.Print("  Scale1                    = " & scale2)
                Dim firstangle As Object = vSheetProperties(3)
                Debug.Print("  scale2                    = " & firstangle)
                Dim W As Object = vSheetProperties(4)
                Debug.Print("  FirstAngle                = " & W)
                Dim H As Object = vSheetProperties(5)
                Debug.Print("  Width                     = " & H)

                Dim H2 As Object = vSheetProperties(6)
                Debug.Print("  Height                    = " & H2)


                'Obtenemos la ruta del arcivho del formato
                Dim ruta_completa_formato As String = swSheet.GetTemplateName


                'Obtemos el nombre del formato con el que se hizo el plano:
                Dim nombre_formato_plano As String = IO.Path.GetFileNameWithoutExtension(ruta_completa_formato)
                Dim NOMBRE_FORMATO_SUSTITUCION As String = ""
                Try
                    ' The first matching line wins. Example: a drawing made with format A3_OLD and
                    ' a line "A3_OLD;A3_NEW" gives A3_NEW. A matching line without ";" throws on
                    ' datos(1), so the name stays empty.
                    For i = 0 To UBound(datos_TABLA_CRUZADA)
                        Dim datos() As String = Split(datos_TABLA_CRUZADA(i), ";")
                        If datos(0) = nombre_formato_plano Then
                            NOMBRE_FORMATO_SUSTITUCION = datos(1)
                            Exit For
                        End If
                    Next
                Catch ex As Exception

                End Try

                ' When no table entry matches, the drawing is left unchanged without any message.
                If NOMBRE_FORMATO_SUSTITUCION = "" Then
                    Exit Sub
                End If

                Extension = ".slddrt"

                ' Example: folder C:\Formatos and name A3_NEW give C:\Formatos\A3_NEW.slddrt.
                Dim archivo_coger As String = RUTA_FORMATOS & "\" & NOMBRE_FORMATO_SUSTITUCION & Extension

                Dim ruta_plantilla_temp As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & " \ZalvaRa\Sheet template Temp.slddrt"


                swDraw = swmodel
                vSheetNames = swDraw.GetSheetNames
                If swDraw.GetSheetCount > 0 Then
                    ' Each sheet has to be activated before its format can be changed. Any failure
                    ' stops the loop, leaving the earlier sheets already changed.
                    For i = 0 To UBound(vSheetNames)

                        If swDraw.ActivateSheet((vSheetNames(i))) = True Then

                            swSheet = swDraw.Sheet(vSheetNames(i))
                            sTemplateName = swSheet.GetTemplateName

                            ' Strips the folder and extension, for example C:\F\A3_OLD.slddrt
                            ' becomes A3_OLD, so it compares the same way as nombre_formato_plano.
                            sTemplateName = Microsoft.VisualBasic.Right(sTemplateName, Microsoft.VisualBasic.Len(sTemplateName) - Microsoft.VisualBasic.InStrRev(sTemplateName, "\"))
                            If Microsoft.VisualBasic.InStrRev(sTemplateName, ".") > 0 Then sTemplateName = Microsoft.VisualBasic.Left(sTemplateName, Microsoft.VisualBasic.InStrRev(sTemplateName, ".") - 1)

                            If sTemplateName = nombre_formato_plano Then

                                vSheetProperties = swSheet.GetProperties2

                                ' Keeps the sheet's own scale, projection, width and height from
                                ' GetProperties2, switches to a user-defined paper size with the
                                ' new format file, and passes True so modified notes in the old
                                ' format are removed.
                                If swDraw.SetupSheet5((vSheetNames(i)), vSheetProperties(0), swDwgPapersUserDefined, vSheetProperties(2), vSheetProperties(3), vSheetProperties(4), archivo_coger, vSheetProperties(5), vSheetProperties(6), "Default", True) = False Then
                                    swApp.SendMsgToUser2("Failed to change template of drawing sheet: " & vSheetNames(i) & ".", swMbStop, swMbOkCancel)
                                    Exit Sub

                                End If

                            End If

                        Else
                            swApp.SendMsgToUser2("Failed to activate the sheet: " & vSheetNames(i) & ".", swMbStop, swMbOk)
                            Exit Sub

                        End If

                    Next

                End If

                ' Rebuilds so the new formats are redrawn on every sheet.
                swmodel.ForceRebuild3(True)

                ' Leaves the drawing on its first sheet, whichever sheet was active before.
                swDraw.ActivateSheet(vSheetNames(0))

            End If
        End If

    End Sub

    ''' <summary>
    ''' Reads every line of the file into datos_RUTAS, one element per line, growing the array with
    ''' ReDim Preserve. If the file is missing, it shows a message box and leaves the array as it
    ''' was.
    ''' </summary>
    Private Sub leer_rutas(ByVal source As String)

        Dim destination As String = Nothing
        Dim notFoundFile As New ArrayList

        If My.Computer.FileSystem.FileExists(source) = True Then
            Dim Lector As New System.IO.StreamReader(source)
            Dim Texto As String

            Dim x As Integer = 0
            Do
                Texto = Lector.ReadLine
                If Not Texto Is Nothing Then
                    ' An error while storing a line jumps to L0, and the loop goes on with the
                    ' next line.
                    On Error GoTo L0
                    ReDim Preserve datos_RUTAS(x)
                    datos_RUTAS(x) = Texto

                    x += 1
                End If
L0:
            Loop Until Texto Is Nothing
            Lector.Close()

        Else
            MsgBox("No se puede leer el archivo de configuración del servidor SQL en la ruta: " + vbCrLf + source, MsgBoxStyle.Critical, "error")
        End If
    End Sub

    ''' <summary>
    ''' Disposes any existing options form before creating a new one, so only one instance stays
    ''' open. Errors while showing it are reported through a SolidWorks message.
    ''' </summary>
    Sub opciones_formatos_zentevel()

        Try
            If form_Opciones_Zentevel IsNot Nothing Then
                form_Opciones_Zentevel.Dispose()
                form_Opciones_Zentevel = Nothing
            End If
        Catch ex As Exception

        End Try

        Try
            form_Opciones_Zentevel = New F_Opciones_Zentevel
            form_Opciones_Zentevel.Show()

            form_Opciones_Zentevel.Focus()
        Catch ex As Exception
            respuesta = swapp2.SendMsgToUser2("Error en la función: " & ex.Message, swMbWarning, swMbOk)
        End Try

    End Sub


End Module
