' Lets the user choose which installed printer handles each sheet size from A4 to A0, and stores
' those choices in the text file named by source_impresoras_config. On load, leer_impresoras reads
' that file, or creates it with empty entries. It fills the shared formato and impresora arrays
' and the impresora_A4 to impresora_A0 variables. The five combo boxes are then filled with the
' installed printers and set to those saved values. Button1 rewrites the file from the boxes with
' escribir__impresoras and tells the user, through the SolidWorks application held in swapp, to
' restart the function.
Imports System.IO
Imports System.Drawing.Printing
Imports SolidWorks.Interop.sldworks
Imports SolidWorks.Interop.swconst
Public Class Print_Config
    ''' <summary>
    ''' Used only to show the confirmation message in Button1_Click, so the caller must assign it
    ''' before that button is clicked.
    ''' </summary>
    Public swapp As SldWorks

    Private Sub Print_Config_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Runs before the boxes are filled so that the impresora_* values used further down are
        ' already loaded.
        leer_impresoras(source_impresoras_config)
        Dim Print_Document As New Printing.PrintDocument
        Dim instaladas As String
        Dim default_impresora As String = Nothing

        default_impresora = Print_Document.PrinterSettings.PrinterName

        Try
            ' Every installed printer is added to all five lists, so each size offers the same
            ' choices. An error while enumerating is ignored and can leave the lists partly
            ' filled.
            For Each instaladas In System.Drawing.Printing.PrinterSettings.InstalledPrinters
                A4_PRINT.Items.Add(instaladas.ToString)
                A3_PRINT.Items.Add(instaladas.ToString)
                A2_PRINT.Items.Add(instaladas.ToString)
                A1_PRINT.Items.Add(instaladas.ToString)
                A0_PRINT.Items.Add(instaladas.ToString)
            Next
        Catch ex As Exception

        End Try

        Try
            ' Setting Text rather than picking an item shows a saved name even if it is not in the
            ' list. An empty saved value leaves the box blank.
            A4_PRINT.Text = impresora_A4
            A3_PRINT.Text = impresora_A3
            A2_PRINT.Text = impresora_A2
            A1_PRINT.Text = impresora_A1
            A0_PRINT.Text = impresora_A0
        Catch ex As Exception

        End Try


    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try

            ' A failure while saving is ignored, so the message below appears even if the file was
            ' not written.
            escribir__impresoras(source_impresoras_config)


        Catch ex As Exception

        End Try
        ' The new choices are only read back by leer_impresoras on a later load, because saving
        ' does not update the impresora_* variables.
        respuesta = swapp.SendMsgToUser2("Para que los cambios surjan efecto, cierre y vuelva a iniciar la función", swMessageBoxIcon_e.swMbInformation, swMessageBoxBtn_e.swMbOk)
        Me.Close()
        Try
            Me.Show()
            Me.Focus()
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Deletes the old file and then writes five lines in the fixed order A4, A3, A2, A1, A0, each
    ''' as "size;printer". For example, "A3;Oficina" is written when the A3 box shows Oficina. The
    ''' order matters because leer_impresoras maps entries by position. Always returns Nothing.
    ''' </summary>
    Function escribir__impresoras(ByVal source As String)
        Try
            If System.IO.File.Exists(source) = True Then
                File.Delete(source)
            End If
        Catch ex As Exception

        End Try

        Try

            'CONFIGURACION DEL PROGRAMA

            Dim writer As New System.IO.StreamWriter(source)
            With My.Computer.FileSystem
                Try

                    i = 0
                    writer.WriteLine("A4;" & A4_PRINT.Text)
                    writer.WriteLine("A3;" & A3_PRINT.Text)
                    writer.WriteLine("A2;" & A2_PRINT.Text)
                    writer.WriteLine("A1;" & A1_PRINT.Text)
                    writer.WriteLine("A0;" & A0_PRINT.Text)
                    writer.Close()

                Catch exThink As Exception
                    ' Closes the writer if a write fails, so the file is not left held open.
                    writer.Close()
                End Try
            End With
        Catch ex As Exception

        End Try
        Return Nothing
    End Function

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()

    End Sub

    Private Sub A4_PRINT_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles A4_PRINT.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Disposes the form once it has closed. Any exception from these calls is ignored.
    ''' </summary>
    Private Sub Print_Config_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Try
            MyBase.Dispose() ' Finalize here left ShowDialog running under Mono
            Me.Dispose()
            Me.Close()
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Loads the printer file into formato and impresora, one slot per line, and copies the first
    ''' five printers into impresora_A4 to impresora_A0. Returns False when fewer than five entries
    ''' are available.
    ''' </summary>
    Function leer_impresoras(ByVal source As String) As Boolean
        Try

            With My.Computer.FileSystem

                If (.FileExists(source)) Then
                    Dim Reader As New System.IO.StreamReader(source)
                    Dim linea As String = "0"

                    i = 0
                    Do
                        linea = Reader.ReadLine
                        If linea IsNot Nothing Then
                            ' For example, "A2;Plotter" splits into {"A2","Plotter"}. A line
                            ' without ";" gives a single element, so reading element 1 throws and
                            ' control jumps to the outer Catch.
                            datos_impresoras = Split(linea, ";")
                            Debug.Print(datos_impresoras(0)) : Debug.Print(datos_impresoras(1))


                            ' Grows both arrays by one slot per line while keeping earlier
                            ' entries. After n lines they hold indices 0 to n-1.
                            ReDim Preserve formato(i)
                            ReDim Preserve impresora(i)

                            formato(i) = datos_impresoras(0)
                            impresora(i) = datos_impresoras(1)

                            i = i + 1

                        End If
                    Loop Until linea Is Nothing

                    Reader.Close()
                Else

                    ' Creates the missing folder first so that File.Create can succeed.
                    Dim directorio_src As String = Path.GetDirectoryName(source)
                    If (Directory.Exists(directorio_src)) Then
                        'No hace nada
                    Else
                        Directory.CreateDirectory(directorio_src)
                    End If

                    Dim fsc As Stream = Nothing
                    If File.Exists(source) Then
                        'No hace nada
                    Else
                        fsc = File.Create(source)
                        fsc.Close()

                        'CONFIGURACION DEL PROGRAMA

                        Try
                            Dim writer As New System.IO.StreamWriter(source)
                            With My.Computer.FileSystem

                                i = 0
                                ' Default contents. Each line such as "A4;" splits into {"A4",""},
                                ' so every printer reads back as an empty string.
                                writer.WriteLine("A4;")
                                writer.WriteLine("A3;")
                                writer.WriteLine("A2;")
                                writer.WriteLine("A1;")
                                writer.WriteLine("A0;")

                                writer.Close()

                                Dim Reader As New System.IO.StreamReader(source)
                                Dim linea As String = "0"

                                i = 0
                                Try
                                    Do
                                        linea = Reader.ReadLine
                                        If linea IsNot Nothing Then
                                            datos_impresoras = Split(linea, ";")
                                            Debug.Print(datos_impresoras(0)) : Debug.Print(datos_impresoras(1))

                                            ReDim Preserve formato(i)
                                            ReDim Preserve impresora(i)

                                            formato(i) = datos_impresoras(0)
                                            impresora(i) = datos_impresoras(1)

                                            i = i + 1

                                        End If
                                    Loop Until linea Is Nothing

                                    Reader.Close()
                                Catch ex As Exception
                                    Reader.Close()
                                End Try

                            End With
                        Catch exThink As Exception

                        End Try
                    End If
                End If

            End With

        Catch ex As Exception
            ' On any reading error, clears the saved printer variables and resets formato to the
            ' five sizes. The impresora array keeps whatever it already held.
            impresora_A4 = ""
            impresora_A3 = ""
            impresora_A2 = ""
            impresora_A1 = ""
            impresora_A0 = ""

            ReDim Preserve formato(4)
            formato(0) = "A4"
            formato(1) = "A3"
            formato(2) = "A2"
            formato(3) = "A1"
            formato(4) = "A0"

        End Try

        ' Mapping follows line position, not the size prefix, so the first line's printer becomes
        ' impresora_A4 whatever its label. With only three entries, A4, A3 and A2 are set, and
        ' index 3 fails before A1 and A0 change.
        Try
            'IMPRESIONES
            impresora_A4 = impresora(0)
            impresora_A3 = impresora(1)
            impresora_A2 = impresora(2)
            impresora_A1 = impresora(3)
            impresora_A0 = impresora(4)

        Catch ex As Exception
            Return False
        End Try

        ' Reached only when at least five printer entries were available.
        Return True

    End Function


End Class
