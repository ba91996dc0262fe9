Imports SolidWorks.Interop.sldworks

Partial Friend Class F_Configurador_Ixdaza

    ''' <summary>
    ''' The lookups' result list: the loaders fill it under this name, the sizing code reads value.
    ''' </summary>
    Private Property Lista_valores As String()
        Get
            Return value
        End Get
        Set(v As String())
            value = v
        End Set
    End Property

    ''' <summary>
    ''' Empties the form's cache folder in the temp folder (tmpPath) and makes it again.
    ''' </summary>
    Private Sub limpiar_cache()
        If IO.Directory.Exists(tmpPath) Then IO.Directory.Delete(tmpPath, True)
        IO.Directory.CreateDirectory(tmpPath)
    End Sub

    ''' <summary>
    ''' Pack and Go of the generated assembly (sibling of the SOLDAFEN form's PACKANDGO): the
    ''' documents of the library model's folder go to the offer's CAD folder, each named
    ''' offer code-document name; documents from elsewhere stay referenced where they are.
    ''' </summary>
    Private Sub PACKANDGOV3()
        swModelDocExt = swmodel.Extension
        swPackAndGo = swModelDocExt.GetPackAndGo
        swPackAndGo.IncludeDrawings = True
        status = swPackAndGo.GetDocumentNames(pgFileNames)
        FULL_CARPETA_MODELO_GENERAR = IO.Path.GetDirectoryName(RUTA_MODELO_GENERAR)
        myPath = FULL_CARPETA_MODELO_A_GUARDAR & "\CAD\"
        For i = 0 To UBound(pgFileNames)
            If LCase(IO.Path.GetDirectoryName(pgFileNames(i))) = LCase(FULL_CARPETA_MODELO_GENERAR) Then
                pgFileNames(i) = myPath & codigo_OFERTA & "-" & IO.Path.GetFileName(pgFileNames(i))
            Else
                pgFileNames(i) = vbNullString
            End If
        Next i
        status = swPackAndGo.SetDocumentSaveToNames(pgFileNames)
        status = swPackAndGo.SetSaveToName(True, myPath)
        statuses = swModelDocExt.SavePackAndGo(swPackAndGo)
        RUTA_MODELO_A_GUARDAR = myPath & codigo_OFERTA & "-" & IO.Path.GetFileName(RUTA_MODELO_GENERAR)
        swApp.CloseDoc(RUTA_MODELO_GENERAR)
    End Sub
End Class
