' Builds the print list in ListView1 from the parallel arrays ruta_planos, nombre_hoja_plano,
' formato_plano, name_impresora_plano and tipo_doc_listview, then prints the checked rows. Rows
' are added for each index whose añadir_plano_a_listview flag is True. This happens either through
' AÑADIR_A_LISTVIEW or through añadir_nodos_a_listview_individual, which first runs the tree-node
' walk for each index. B_Aceptar_Click drives lanzar_impresion, which reads each checked row back
' by column position, sets shared fields such as copias, ajustar_papel, alta_calidad and
' indicador_tamaño_papel, and then calls imprimir_hoja. Because printing reads columns by index,
' both builders must keep the same ten-column order.
Imports System.IO
Imports EdmLib
Imports SolidWorks.Interop.sldworks
Imports SolidWorks.Interop.swdocumentmgr
Imports System.Drawing.Printing

Partial Public Class Aw_Treview
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adds one row per flagged index unless a row with the same file name and sheet name, compared
    ''' ignoring case, already exists. The columns are: 0 file name, 1 sheet, 2 first field of
    ''' formato_plano, 3 blank paper name, 4 printer, 5 copies, 6 fit to paper, 7 high quality, 8
    ''' the tipo_doc_listview value, 9 full path.
    ''' </summary>
    Public Sub AÑADIR_A_LISTVIEW()

        Dim sub2 As ListViewItem
        Dim ubi_id_diseño

        For i = 0 To UBound(ruta_planos)

            ' The flag is declared inside the loop but set to True before every use, so no value
            ' carries over between indexes.
            Dim plano_mostrado_dos_veces As Boolean

            If añadir_plano_a_listview(i) = True Then

                plano_mostrado_dos_veces = True

                ' Scans every existing row, and any match clears the flag. Running this again
                ' after more nodes are flagged therefore adds only new file/sheet pairs.
                For x = 0 To ListView1.Items.Count - 1
                    If (LCase(Path.GetFileName(ruta_planos(i))) = LCase(ListView1.Items(x).SubItems(0).Text)) And _
                        (LCase(nombre_hoja_plano(i)) = LCase(ListView1.Items(x).SubItems(1).Text)) Then
                        'Existe.
                        plano_mostrado_dos_veces = False

                    End If
                Next

                If plano_mostrado_dos_veces = True Then
                    sub2 = ListView1.Items.Add(Path.GetFileName(ruta_planos(i)))

                    Try

                        ' Each Try adds exactly one subitem whether it succeeds or not. A missing
                        ' array entry then gives a blank cell instead of shifting the later
                        ' columns.
                        sub2.SubItems.Add(nombre_hoja_plano(i))
                    Catch ex As Exception
                        sub2.SubItems.Add("")
                    End Try

                    Try
                        ' Keeps only the text before the first ";", so "A;B;C" shows "A". An entry
                        ' with no ";" is shown whole.
                        ubi_id_diseño = Split(formato_plano(i), ";")
                        ubi_id_diseño = ubi_id_diseño(0)
                        sub2.SubItems.Add(ubi_id_diseño)
                    Catch ex As Exception
                        sub2.SubItems.Add("")
                    End Try
                    ' Column 3 starts blank. lanzar_impresion looks up a printer paper size only
                    ' when a paper name has been put here.
                    sub2.SubItems.Add("")
                    Try

                        sub2.SubItems.Add(name_impresora_plano(i))

                    Catch ex As Exception

                        sub2.SubItems.Add("")
                    End Try

                    ' The defaults are one copy, no fit to paper and high quality.
                    ' lanzar_impresion compares columns 6 and 7 to "si" ignoring case.
                    sub2.SubItems.Add(1)

                    sub2.SubItems.Add("No")
                    sub2.SubItems.Add("Si")

                    sub2.SubItems.Add(tipo_doc_listview(i))

                    sub2.Checked = True 'chequear el articulo


                    ' Column 9 holds the full path that lanzar_impresion matches against
                    ' ruta_planos.
                    sub2.SubItems.Add(ruta_planos(i))

                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' First calls RecorrerNodos_para_añadir_su_plano_si_esta_marcado with node n for every index,
    ''' then adds rows for the indexes flagged after that. Unlike AÑADIR_A_LISTVIEW, it does not
    ''' compare against rows already in ListView1, so every flagged index gets a new row.
    ''' </summary>
    Sub añadir_nodos_a_listview_individual(ByVal n As TreeNode)

        Dim ruta_plano As String
        Dim nombre_hoja As String 'hoja tree

        Dim sub2 As ListViewItem
        Dim ubi_id_diseño
        Dim nodos_treeview As TreeNodeCollection

        For i = 0 To UBound(ruta_planos)

            ruta_plano = ruta_planos(i)  'ruta del archivo
            nombre_hoja = nombre_hoja_plano(i)

            nodos_treeview = Me.TreeView1.Nodes

            RecorrerNodos_para_añadir_su_plano_si_esta_marcado(n, i)

        Next

        For i = 0 To UBound(ruta_planos)

            Dim plano_mostrado_dos_veces As Boolean
            plano_mostrado_dos_veces = True

            If añadir_plano_a_listview(i) = True Then

                ' Uses the same column order as AÑADIR_A_LISTVIEW, which lanzar_impresion depends
                ' on.
                sub2 = ListView1.Items.Add(Path.GetFileName(ruta_planos(i)))

                Try

                    sub2.SubItems.Add(nombre_hoja_plano(i))
                Catch ex As Exception
                    sub2.SubItems.Add("")
                End Try
                Try
                    ubi_id_diseño = Split(formato_plano(i), ";")
                    ubi_id_diseño = ubi_id_diseño(0)
                    sub2.SubItems.Add(ubi_id_diseño)
                Catch ex As Exception
                    sub2.SubItems.Add("")
                End Try
                sub2.SubItems.Add("")
                Try

                    sub2.SubItems.Add(name_impresora_plano(i))

                Catch ex As Exception

                    sub2.SubItems.Add("")
                End Try

                sub2.SubItems.Add(1)

                sub2.SubItems.Add("No")
                sub2.SubItems.Add("Si")

                sub2.SubItems.Add(tipo_doc_listview(i))

                sub2.Checked = True 'chequear el articulo


                sub2.SubItems.Add(ruta_planos(i))

            End If
        Next

    End Sub

    ''' <summary>
    ''' Any exception from lanzar_impresion stops the remaining rows and is shown in a message box.
    ''' The form is shown and focused again in either case.
    ''' </summary>
    Private Sub B_Aceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim impresion_completa As Boolean = False
        Try

            lanzar_impresion()
            impresion_completa = True
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        Try

            ' This shows only when lanzar_impresion finished without an exception.
            If impresion_completa Then respuesta = swapp.SendMsgToUser2("Impresión terminada!.", 2, 2)
        Catch ex As Exception
        End Try

        Try
            Me.Show()
            Me.Focus()
        Catch ex As Exception
        End Try

    End Sub

    Private Sub lanzar_impresion()


        ' Reset on each run, so it is True afterwards only if a paper size was matched for some
        ' printed row.
        sehamodificado_tamaño_papel = False

        Dim ruta_documento_solidworks As String

        Orden_Fabricacion = txtTextoQR2.Text

        'separar idiomas del combo
        Dim texto_separado_paginas = Split(C_IDIOMA.Text, ";")


        ' For C_IDIOMA text "Name;XX", idioma becomes "Name" and codigo_idioma becomes "_XX". With
        ' no ";", index 1 throws and codigo_idioma falls back to empty.
        Try
            idioma = texto_separado_paginas(0) 'take the text before the semicolon
        Catch ex As Exception

        End Try

        Try
            codigo_idioma = "_" & texto_separado_paginas(1) 'take the text after the semicolon
        Catch ex As Exception
            codigo_idioma = ""
        End Try
        '-------------------------


        contador_vector_impresion = 0

        ' Runs only when sheets are not exported separately. It collects the path (column 9) and
        ' sheet (column 1) of each checked row, in list order, growing both arrays by one with
        ' ReDim Preserve. contador_vector_impresion ends as the number of checked rows.
        If C_exportar_hojas_separadas.Checked = False Then
            For Each item As ListViewItem In ListView1.Items 'check wether the value have checked.
                'recorrer los elementos del listview
                If item.Checked Then
                    Dim objeto = item
                    Debug.WriteLine(objeto)


                    index = item.Index


                    name_plano_para_imprimir = item.SubItems(9).Text

                    name_HOJA_para_imprimir = item.SubItems(1).Text


                    ReDim Preserve vector_impresion(contador_vector_impresion)  'redimensionar ventas(0 To contador_ventas)
                    ReDim Preserve vector_hojas_impresion(contador_vector_impresion)
                    vector_impresion(contador_vector_impresion) = name_plano_para_imprimir
                    vector_hojas_impresion(contador_vector_impresion) = name_HOJA_para_imprimir

                    contador_vector_impresion += 1

                End If
            Next
        End If

        ' Prints each checked row in list order, with one imprimir_hoja call per row.
        For Each item As ListViewItem In ListView1.Items 'check wether the value have checked.
            'recorrer los elementos del listview
            If item.Checked Then


                Dim objeto = item
                Debug.WriteLine(objeto)

                index = item.Index

                name_plano_para_imprimir = item.SubItems(9).Text

                name_HOJA_para_imprimir = item.SubItems(1).Text


                ' Starts with the formato_plano entry at the row's list position. It then replaces
                ' it with the entry whose path and sheet match the row exactly, case-sensitive; if
                ' none matches, the positional entry is kept.
                Dim texto_separado_formato = Split(formato_plano(index), ";")

                For x = 0 To UBound(ruta_planos)

                    If name_plano_para_imprimir = ruta_planos(x) And name_HOJA_para_imprimir = nombre_hoja_plano(x) Then

                        texto_separado_formato = Split(formato_plano(x), ";")
                        Exit For
                    End If
                Next

                ' formato_plano entries need at least three ";" fields. With fewer, this line
                ' throws, and B_Aceptar_Click shows the error instead of the finish message,
                ' so the remaining rows are skipped.
                tamaño_papel = texto_separado_formato(1)
                ' For "A;B;C", tamaño_papel is "B" and this default paper code is "C". The block
                ' below can replace it.
                indicador_tamaño_papel = texto_separado_formato(2)


                'LEER CONFIGURACION ACTUAL DE SOLIDWORKS Y MODIFICARLA EN CASO DE QUE SE REQUIERA

                'leer impresora del archivo txt

                impresora_plano = item.SubItems(4).Text

                ' A paper name in column 3 overrides the code from formato_plano. The installed
                ' printer named in column 4 is found ignoring case, and its paper size whose
                ' PaperName equals the text exactly supplies RawKind. If the printer or paper is
                ' not found, the formato_plano value stays.
                Dim tamaño_papel_segundas_lineas As String = item.SubItems(3).Text
                If tamaño_papel_segundas_lineas <> "" Then

                    Debug.Print(impresora_plano)

                    Dim w As New PrinterSettings

                    For Each _printer As String In PrinterSettings.InstalledPrinters

                        If LCase(_printer) = LCase(impresora_plano) Then

                            Dim docprinter As New PrinterSettings()
                            docprinter.PrinterName = _printer

                            For Each paperSize As PaperSize In docprinter.PaperSizes

                                If tamaño_papel_segundas_lineas = paperSize.PaperName Then

                                    indicador_tamaño_papel = paperSize.RawKind

                                    sehamodificado_tamaño_papel = True
                                    ' Jumps past both loops at the first match, so the first
                                    ' matching paper size wins.
                                    GoTo 8
                                End If
                            Next

                        End If
                    Next

8:
                End If

                ' CInt throws on non-numeric text, which ends the whole run through the handler in
                ' B_Aceptar_Click.
                copias = CInt(item.SubItems(5).Text)

                If LCase(item.SubItems(6).Text) = "si" Then
                    ajustar_papel = True
                Else
                    ajustar_papel = False
                End If

                If LCase(item.SubItems(7).Text) = "si" Then
                    alta_calidad = True
                Else
                    alta_calidad = False
                End If


                ' Column 8 is passed on as the document path. In both builders it is filled from
                ' tipo_doc_listview.
                ruta_documento_solidworks = item.SubItems(8).Text
                Try
                    Debug.Print(item.SubItems(0).Text)
                    Debug.Print(item.SubItems(1).Text)
                    Debug.Print(item.SubItems(2).Text)
                    Debug.Print(item.SubItems(3).Text)
                    Debug.Print(item.SubItems(4).Text)
                    Debug.Print(item.SubItems(5).Text)
                Catch ex As Exception
                End Try

                ' The shared fields set above (copias, ajustar_papel, alta_calidad,
                ' impresora_plano and the paper code) hold this row's values at the time of this
                ' call.
                imprimir_hoja(ruta_documento_solidworks, _
                                 Nothing, _
                                 item)


                ' Setting Value past the bar's Maximum throws. The empty Catch lets printing
                ' continue when there are more rows than the bar allows.
                Try
                    ProgressBar.Value += 1
                    ProgressBar.Refresh()
                Catch ex2 As Exception
                End Try

            End If


        Next

    End Sub

End Class
