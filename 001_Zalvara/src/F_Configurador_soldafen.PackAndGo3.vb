' Generates a door model's CAD folder. It builds an order/reference/CAD folder tree from the order
' and reference text boxes, and writes the width, height, thickness and handle dimensions and the
' custom properties into the open model. It then uses SolidWorks Pack and Go to copy the model,
' its parts and its drawings into the CAD folder, under names built from codigo, ANCHO and ALTO.
' PACKANDGO3 runs the sequence and calls MODIFICAR_DIMENSIONES before the copy, and that method
' calls AÑADIR_PROP after rebuilding. The procedures share form-level state such as swmodel,
' swCustPropMgr, codigo, ANCHO and ALTO.
Imports System.Drawing.Image
Imports System
Imports SolidWorks.Interop.swconst
Imports SolidWorks.Interop.sldworks
Imports SolidWorks.Interop.swdocumentmgr
Imports System.IO
Imports FTPclient
Imports ThoughtWorks.QRCode.Codec
Imports System.Drawing.Printing
Imports System.Windows.Forms
Imports TuplesMini
Imports ItemsCollection
Imports TelneVel
Partial Public Class F_Configurador_soldafen
    Inherits System.Windows.Forms.Form

    Private Sub PACKANDGO3()

        Soldafen.ruta_referencias_kv = "C:\SOLDAFEN\PROYECTOS\"
        ' The base path already ends in a backslash, so with order P1 and reference R1 the CAD
        ' folder becomes C:\SOLDAFEN\PROYECTOS\P1\R1\CAD.
        RUTA_PEDIDO = Soldafen.ruta_referencias_kv & C_PEDIDO.Text
        RUTA_REFERENCIA = RUTA_PEDIDO & "\" & C_REFERENCIA.Text
        RUTA_CAD = RUTA_REFERENCIA & "\" & "CAD"
        ' The paths are built before these checks, but an empty order or reference stops here
        ' before any folder is created or the model is touched.
        If C_PEDIDO.Text = "" Then
            Exit Sub
        End If
        If C_REFERENCIA.Text = "" Then
            Exit Sub
        End If
        Try
            Dim existe_pedido = IO.Directory.Exists(RUTA_PEDIDO)
            If existe_pedido = True Then


            Else
                IO.Directory.CreateDirectory(RUTA_PEDIDO)
            End If
            Dim existe_referencia = IO.Directory.Exists(RUTA_REFERENCIA)

            If existe_referencia = True Then


            Else

                IO.Directory.CreateDirectory(RUTA_REFERENCIA)
            End If
            ' CreateDirectory does nothing when the folder already exists, so the CAD folder needs
            ' no existence check.
            IO.Directory.CreateDirectory(RUTA_REFERENCIA & "\" & "CAD")
        Catch ex As System.Exception
            MsgBox("ERROR CREANDO CARPETAS: " & ex.Message)
            Exit Sub
        End Try
        Try
            ' Dimensions and properties are written into the open model first, so every copy saved
            ' by Pack and Go carries them. A failure aborts before anything is copied.
            MODIFICAR_DIMENSIONES(swmodel, swmodel.GetActiveConfiguration)
        Catch ex As System.Exception
            MsgBox("ERROR MODIFICANDO DIMENSIONES: " & ex.Message)
            Exit Sub
        End Try

        Select Case Soldafen.CARPETA_MODELO_GENERAR
            Case "PH-K1"
                PHK1()
        End Select
        swModelDocExt = swmodel.Extension


        System.Diagnostics.Debug.Print("Pack and Go")
        swPackAndGo = swModelDocExt.GetPackAndGo()
        ' Drawings of the model are added to the document list, so the loop below also sees
        ' .slddrw files.
        swPackAndGo.IncludeDrawings = True
        status = swPackAndGo.GetDocumentNames(pgFileNames)
        If Not pgFileNames Is Nothing Then
            For i = 0 To UBound(pgFileNames)
                System.Diagnostics.Debug.Print("    The path and filename is: " & pgFileNames(i))
            Next i
        End If
        System.Diagnostics.Debug.Print("")
        System.Diagnostics.Debug.Print("  Current default save-to filenames: ")
        Try
            pgFileNames = UCase(pgFileNames)
        Catch
        End Try

        If Not pgFileNames Is Nothing Then
            For i = 0 To UBound(pgFileNames)

                System.Diagnostics.Debug.Print("   The path and filename is: " & pgFileNames(i))
                System.Diagnostics.Debug.Print(LCase(Strings.Right(pgFileNames(i), 8)))
                ' For hand D, drawings ending in I.SLDDRW are dropped, and for hand I, those
                ' ending in D.SLDDRW are dropped. A dropped file skips renaming by jumping to
                ' aqui2, and any other hand keeps both.
                Select Case mano
                    Case "D"
                        If LCase(Strings.Right(pgFileNames(i), 8)) = "i.slddrw" Then
                            pgFileNames(i) = Nothing

                            GoTo aqui2
                        End If
                    Case "I"
                        If LCase(Strings.Right(pgFileNames(i), 8)) = "d.slddrw" Then
                            pgFileNames(i) = Nothing

                            GoTo aqui2
                        End If
                    Case Else

                End Select
aqui:
                Dim my_path = System.IO.Path.GetDirectoryName(pgFileNames(i))

                myFileName = pgFileNames(i)
                Dim documento As Object
                documento = Nothing
                ' The third dash-separated piece of the name becomes a suffix. For example,
                ' PH-K1-2.SLDPRT gives id 2 and, with ANCHO 825 and ALTO 2100, the name
                ' codigo-825-2100-2.sldprt. When there are fewer pieces, or the piece is 0, the
                ' suffix is omitted.
                documento = Split(System.IO.Path.GetFileNameWithoutExtension(pgFileNames(i)), "-", , CompareMethod.Binary)
                Dim id As String = "0"
                Try
                    System.Diagnostics.Debug.Print(documento(2))
                    id = documento(2)
                Catch
                End Try

                ' The type is found by searching the lowercased full path for the extension text,
                ' checking part, then assembly, then drawing.
                If InStr(LCase(myFileName), "sldprt") > 0 Then


                    If id <> "0" Then
                        myFileName = codigo & "-" & ANCHO & "-" & ALTO & "-" & documento(2) & ".sldprt"

                    Else
                        myFileName = codigo & "-" & ANCHO & "-" & ALTO & ".sldprt"


                    End If
                Else
                    If InStr(LCase(myFileName), "sldasm") > 0 Then
                        If id <> "0" Then
                            myFileName = codigo & "-" & ANCHO & "-" & ALTO & "-" & documento(2) & ".sldasm"

                        Else

                            myFileName = codigo & "-" & ANCHO & "-" & ALTO & ".sldasm"


                        End If
                    Else


                        If InStr(LCase(myFileName), "slddrw") > 0 Then


                            If id <> "0" Then

                                myFileName = codigo & "-" & ANCHO & "-" & ALTO & "-" & documento(2) & ".slddrw"

                            Else
                                myFileName = codigo & "-" & ANCHO & "-" & ALTO & ".slddrw"
                            End If



                        Else


                        End If
                    End If
                End If



                ' The new name keeps the original folder, and the whole path is uppercased.
                pgFileNames(i) = UCase(my_path & "\" & myFileName)
                System.Diagnostics.Debug.Print("    My path and filename is: " & pgFileNames(i))


aqui2:

                System.Diagnostics.Debug.Print(System.IO.Path.GetDirectoryName(pgFileNames(i)))


                ' Only documents inside Soldafen.FULL_CARPETA_MODELO_GENERAR keep a name, compared
                ' case-insensitively. All others, and the dropped drawings, end up cleared.
                If LCase(Soldafen.FULL_CARPETA_MODELO_GENERAR) <> LCase(System.IO.Path.GetDirectoryName(pgFileNames(i))) Then
                    pgFileNames(i) = Nothing
                End If
            Next i
        End If
        myPath = RUTA_CAD & "\"
        ' The edited array replaces the default save-to names position by position, so it must
        ' keep the order returned by GetDocumentNames.
        status = swPackAndGo.SetDocumentSaveToNames(pgFileNames)

        ' True flattens the output into the single CAD folder instead of recreating the source
        ' folder tree.
        status = swPackAndGo.SetSaveToName(True, myPath)
        statuses = swModelDocExt.SavePackAndGo(swPackAndGo)

        ' This repeats the assembly name built in the loop, so the path points at the renamed
        ' copy. The template at RUTA_MODELO_GENERAR is then closed.
        Soldafen.RUTA_MODELO_ABRIR = myPath & codigo & "-" & ANCHO & "-" & ALTO & ".SLDASM"
        swApp.CloseDoc(Soldafen.RUTA_MODELO_GENERAR)

    End Sub
    ''' <summary>
    ''' ANCHO, ALTO, espesor and MANETA are taken as millimetres and set in metres, the system unit.
    ''' For example, "825" becomes 0.825. A non-numeric text throws before the Try blocks, so no
    ''' dimension changes, and the caller stops before copying the model.
    ''' </summary>
    Private Sub MODIFICAR_DIMENSIONES(ByVal SWMODEL As ModelDoc, ByVal SWCONFIG As Configuration)
        Dim ANCHO1, ALTO1, ESPESOR1, MANETA1 As Double
        ANCHO1 = Convert.ToDouble(ANCHO) / 1000
        ALTO1 = Convert.ToDouble(ALTO) / 1000
        ' The dimension is taken from V_espesor, while AÑADIR_PROP writes the ESPESOR property
        ' from espesor.
        ESPESOR1 = Convert.ToDouble(V_espesor) / 1000
        MANETA1 = Convert.ToDouble(MANETA) / 1000
        Dim valueset As Integer
        Try
            ' Each dimension is set in its own Try across all configurations, so a missing
            ' dimension shows only its message and the others are still applied.
            valueset = SWMODEL.Parameter("ANCHO@ANCHO").SetSystemValue3(ANCHO1, swInConfigurationOpts_e.swAllConfiguration, "")

        Catch ex As System.Exception
            MsgBox("ERROR MODIFICANDO ANCHO")
        End Try
        Try
            valueset = SWMODEL.Parameter("ALTO@ALTO").SetSystemValue3(ALTO1, swInConfigurationOpts_e.swAllConfiguration, "")

        Catch ex As System.Exception
            MsgBox("ERROR MODIFICANDO ALTO")
        End Try
        Try
            valueset = SWMODEL.Parameter("ESPESOR@ESPESOR").SetSystemValue3(ESPESOR1, swInConfigurationOpts_e.swAllConfiguration, "")

        Catch ex As System.Exception
            MsgBox("ERROR MODIFICANDO ESPESOR")
        End Try
        Try
            valueset = SWMODEL.Parameter("MANETA@MANETA").SetSystemValue3(MANETA1, swInConfigurationOpts_e.swAllConfiguration, "")

        Catch ex As System.Exception
            MsgBox("ERROR MODIFICANDO MANETA")
        End Try
        Try
            ' False rebuilds the lower-level components as well as the top level, so the new
            ' values propagate before the properties are written.
            SWMODEL.ForceRebuild3(False)

        Catch ex As System.Exception
        End Try
        AÑADIR_PROP(SWMODEL, SWCONFIG)
    End Sub

    Private Sub AÑADIR_PROP(ByVal SWMODEL As ModelDoc, ByVal SWCONFIG As Configuration)

        Try
            configname = SWCONFIG.Name
            System.Diagnostics.Debug.Print(configname)
            ' Properties are written to the manager of the configuration passed in, not the
            ' file-level one. If this throws, swCustPropMgr keeps its previous value.
            swCustPropMgr = SWMODEL.Extension.CustomPropertyManager(configname)

            nNbrProps = swCustPropMgr.Count

            System.Diagnostics.Debug.Print(nNbrProps)

            System.Diagnostics.Debug.Print("Número de Propiedades de la Configuración:        " & nNbrProps)

            vPropNames = swCustPropMgr.GetNames
        Catch
        End Try

        Try
            ' Set changes an existing property, and Add with type 30 (text) creates a missing one,
            ' so calling both covers either case. Each pair has its own Try, so one failure does
            ' not stop the rest.
            bret = swCustPropMgr.Set("REFERENCIA", REFERENCIA)
            bret = swCustPropMgr.Add("REFERENCIA", 30, REFERENCIA)

        Catch
        End Try
        Try
            bret = swCustPropMgr.Set("PEDIDO", PEDIDO)
            bret = swCustPropMgr.Add("PEDIDO", 30, PEDIDO)

        Catch
        End Try
        Try
            bret = swCustPropMgr.Set("ACABADO", acabado)
            bret = swCustPropMgr.Add("ACABADO", 30, acabado)

        Catch
        End Try
        Try
            bret = swCustPropMgr.Set("CLIENTE", CLIENTE)
            bret = swCustPropMgr.Add("CLIENTE", 30, CLIENTE)

        Catch
        End Try
        Try
            bret = swCustPropMgr.Set("PROVEEDOR", PROVEEDOR)
            bret = swCustPropMgr.Add("PROVEEDOR", 30, PROVEEDOR)

        Catch
        End Try
        Try
            bret = swCustPropMgr.Set("CODIGO", codigo)
            bret = swCustPropMgr.Add("CODIGO", 30, codigo)

        Catch
        End Try
        Try
            bret = swCustPropMgr.Set("PUERTA", codigo & "-" & ANCHO & "-" & ALTO)
            bret = swCustPropMgr.Add("PUERTA", 30, codigo & "-" & ANCHO & "-" & ALTO)

        Catch
        End Try
        Try
            bret = swCustPropMgr.Set("ESPESOR", espesor)
            bret = swCustPropMgr.Add("ESPESOR", 30, espesor)

        Catch
        End Try
        ' This call sits outside any Try, so an exception here reaches PACKANDGO3, which reports
        ' it as a dimension error and stops.
        swCustPropMgr.Get2("PESO", valOut, resolvedValOut)
        Try
            ' The resolved PESO text is divided by 100, so 1234 becomes 12.34. A non-numeric value
            ' leaves PESO unchanged.
            PESO = Convert.ToDouble(resolvedValOut) / 100
        Catch
        End Try

    End Sub

End Class
