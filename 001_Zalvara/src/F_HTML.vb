Public Class F_HTML
    ''' <summary>
    ''' Holds the COM object returned by the host control's GetOcx, and is reset to Nothing after
    ''' each export.
    ''' </summary>
    Dim objEDrw As Object
    Dim myEdraw As AxControl2
    Dim mytype As Type

    Private Sub F_HTML_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        'Añadimos el control
        Try

            ' Throws when the eDrawings control is not registered; the Catch swallows it and the
            ' export below then reports its failure.
            mytype = CreateObject("EModelView.EModelViewControl").GetType() ' Mono has no GetTypeFromProgID
            ' Builds the host from the GUID of the type created just above, so it depends on that
            ' call having succeeded.
            myEdraw = New AxControl2(mytype.GUID.ToString)
            myEdraw.BeginInit()
            Me.SuspendLayout()
            ' 
            ' myEdraw
            ' 
            myEdraw.Enabled = True
            myEdraw.Name = "axEdrwCtrl"
            myEdraw.TabIndex = 0
            myEdraw.Height = 200
            myEdraw.Width = 200
            myEdraw.Top = 20
            myEdraw.Left = 20
            myEdraw.Dock = DockStyle.Fill
            ' The form closes at the end of Load, so the control is only used for the export and
            ' is never shown.
            myEdraw.Visible = False
            ' 
            ' Form1
            ' 
            Me.WindowState = FormWindowState.Normal
            Me.Text = TITLE

            Me.Controls.Add(myEdraw)
            Me.Name = "AxForm"
            myEdraw.EndInit()
            Me.ResumeLayout(False)

        Catch ex As Exception
        End Try

        Try
            ' If setup failed, myEdraw is Nothing and the export's failure is shown here.
            EXPORTAR_HTML()
        Catch ex As Exception
            MessageBox.Show(ex.Message, TITLE)
        End Try


        Try
            ' Closing inside Load ends the form as soon as the export finishes.
            Me.Close()
            If Not Me.Modal Then Me.Finalize() ' under Mono, Finalize in a modal Load never ends ShowDialog
        Catch ex As Exception
        End Try

    End Sub

    Sub EXPORTAR_HTML()
        Dim nombreArchivo As String = ""
        Dim config As SolidWorks.Interop.sldworks.Configuration
        Dim aConfName As String

        Try
            Dim descripcionText As String
            Dim fullname3 As String = ""

            swApp = swapp2
            'APP SOLIDOWRKS 

            swmodel = swApp.ActiveDoc
            fullname3 = swmodel.GetPathName
            ' fullname, filelocation and Filename are declared outside this class, so they keep
            ' the last exported path.
            fullname = fullname3
            'CONOCER EL NOMBRE DE LA PIEZA 
            filelocation = System.IO.Path.GetDirectoryName(fullname)

            Filename = System.IO.Path.GetFileNameWithoutExtension(fullname)

            config = swmodel.GetActiveConfiguration
            aConfName = config.Name

            'configuracion activo
            descripcionText = CStr(obtener_numero_de_plano(swmodel, config))


            ' The HTML is named after the drawing number, not the file name: with the part in C:\P
            ' and number 123, the output is C:\P\123.html.
            RUTA_HTML_MODELO_FINAL = filelocation & "\" & descripcionText & ".html"
            Try
                ' If this fails, objEDrw stays Nothing, OpenDoc's error is shown, and
                ' CloseActiveDoc below throws.
                objEDrw = myEdraw.GetOcx()
            Catch : End Try

            Try

                objEDrw.OpenDoc(fullname3, False, False, False, "")
                objEDrw.save(RUTA_HTML_MODELO_FINAL, False, "")


            Catch ex As Exception
                MessageBox.Show(ex.Message, TITLE)
            End Try

            ' Runs even after a failed open or save, because the inner Catch does not rethrow.
            objEDrw.CloseActiveDoc("")
            objEDrw = Nothing
        Catch
            ' Rethrows so the handler in Load shows the message.
            Throw
        End Try
    End Sub

End Class
