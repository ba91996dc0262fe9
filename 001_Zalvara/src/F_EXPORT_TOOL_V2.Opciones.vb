' Handles the form's two source choices (a folder or the model open in SolidWorks) and the button
' that reloads the list. Both option handlers first take the SolidWorks application from swapp2
' and record in sin_doc_activo_inicial whether a document was active. Folder mode clears the list
' view and assembly path and disables the model options. Current-model mode needs an active
' document: without one it switches back to folder mode, otherwise it loads the document through
' cargar_documento. The custom-naming group is enabled only while R_personalizado is checked.
Option Strict Off
Imports SolidWorks.Interop.sldworks
Imports SolidWorks.Interop.swconst
Imports SolidWorks.Interop.swpublished
Imports System
Imports Microsoft.VisualBasic

Imports System.Reflection.Assembly

Imports System.Drawing


Partial Public Class F_EXPORT_TOOL_V2
    Inherits System.Windows.Forms.Form

#Region "evento cambiar_configuraciones_a_renombrar"
    Private Sub R_seleccionar_carpeta_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles R_seleccionar_carpeta.CheckedChanged
        Try
            ' The active document is read again each time, so later steps see the current
            ' SolidWorks state; if the call fails, the earlier swmodel is kept.
            swApp = swapp2
            swmodel = swApp.ActiveDoc
        Catch ex As Exception

        End Try

        Try
            ' sin_doc_activo_inicial ends up True when no document is open at the moment an option
            ' changes.
            If swmodel Is Nothing = False Then
                sin_doc_activo_inicial = False
            Else
                sin_doc_activo_inicial = True
            End If
        Catch ex As Exception

        End Try

        If R_seleccionar_carpeta.Checked = True Then
            Try
                MyListView.Items.Clear()
                MyListView.Columns.Clear()
            Catch ex As Exception

            End Try
            Try
                T_ruta_ensamblaje.Clear()
            Catch ex As Exception

            End Try
            ' Clearing the other option keeps the two modes exclusive; if it was checked, its own
            ' handler runs its Else branch and re-enables GroupBox_opciones_carpeta.
            R_modelo_actual.Checked = False

            GroupBox_opciones.Enabled = False
            Check_planos.Enabled = False

            TITULO.Text = ""
        Else
            GroupBox_opciones.Enabled = True
            Check_planos.Enabled = True
        End If


    End Sub
    Private Sub R_modelo_actual_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles R_modelo_actual.CheckedChanged
        Try
            swApp = swapp2
            swmodel = swApp.ActiveDoc
        Catch ex As Exception

        End Try

        Try
            If swmodel Is Nothing = False Then
                sin_doc_activo_inicial = False
            Else
                sin_doc_activo_inicial = True
            End If
        Catch ex As Exception

        End Try

        If R_modelo_actual.Checked = True Then

            Try
                Try
                    swmodel = swApp.ActiveDoc
                    If swmodel Is Nothing Then
                        ' The form is hidden while the SolidWorks message box is shown, then shown
                        ' and focused again so the user can go on.
                        Me.Hide()
                        respuesta = swApp.SendMsgToUser2("No existe documento activo!", swMessageBoxIcon_e.swMbInformation, swMessageBoxBtn_e.swMbOk)

                        'Activando el formulario después del mensaje

                        Try
                            Me.Show()
                            Me.Focus()
                        Catch ex As Exception

                        End Try

                        ' This falls back to folder mode, and checking it runs
                        ' R_seleccionar_carpeta_CheckedChanged, which clears the list and path;
                        ' Return then skips loading.
                        R_seleccionar_carpeta.Checked = True 'Activando la opcion de seleccionar carpeta'
                        R_modelo_actual.Checked = False


                        Return

                    End If
                    GroupBox_modelo.Enabled = True
                    R_todo.Enabled = True
                    R_solo_sup.Enabled = True
                    R_piezas.Enabled = True

                Catch ex As Exception

                End Try
            Catch ex As Exception
                Me.Focus()
                Exit Sub
            End Try


            Try

                MyListView.Items.Clear()
                MyListView.Columns.Clear()

            Catch ex As Exception

            End Try


            'Cargando la información automáticamente '


            'FEATURES SOLIDWORKS '
            Dim version_sw As Object

            Try
                swApp = swapp2

                ' The first part of RevisionNumber plus 1992 gives the release year, so a revision
                ' of "22.1.0" prints "SolidWorks 2014 SP1.0".
                version_sw = Split(swApp.RevisionNumber(), ".")
                Debug.Print("SolidWorks " & 1992 + version_sw(0) & " SP" & version_sw(1) & "." & version_sw(2))

                Dim valor_sw As Integer
                Try
                    valor_sw = 1992 + version_sw(0)
                Catch ex As Exception

                End Try
                ' If the conversion failed, valor_sw stays 0 and is treated as older than 2014, so
                ' the toolbox option is forced on and locked.
                If valor_sw < 2014 Then
                    Check_toolbox.Checked = True
                    Check_toolbox.Enabled = False
                    Check_toolbox.Text = "Incluir ToolBox (a partir de SW2014)"
                End If

            Catch ex As Exception

            End Try

            Try
                cargar_documento()
            Catch ex As Exception

            End Try
            ' Once a model is loaded, the folder options are disabled and folder mode is cleared.
            GroupBox_opciones_carpeta.Enabled = False
            R_seleccionar_carpeta.Checked = False

        Else
            GroupBox_opciones_carpeta.Enabled = True
        End If

        ' This check runs whether the current-model option was just checked or unchecked.
        If R_personalizado.Checked = True Then

            'Leer ruta de propiedades de usuario'
            Try
                leer_ruta_propiedades()
            Catch ex As Exception

            End Try

            GroupBox_personalizado.Enabled = True

            ' When drawings are included, the model property selector and text are disabled.
            If Check_planos.Checked = True Then
                C_PP_MODELO.Enabled = False
                T_PP_MODELO.Enabled = False
            Else
                C_PP_MODELO.Enabled = True
                T_PP_MODELO.Enabled = True
            End If
            'Actualizando listado'
            Try
                actualizar_nombres_en_listado()
            Catch ex As Exception

            End Try


        Else
            GroupBox_personalizado.Enabled = False

        End If


    End Sub

#End Region

#Region "cargar listado cuando se cambia el idioma del programa"
    ''' <summary>
    ''' Rebuilds the list by running cargar_documento again; any error is ignored and the list is
    ''' left as it was.
    ''' </summary>
    Private Sub B_cargar_listado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_cargar_listado.Click
        Try
            cargar_documento()
        Catch ex As Exception

        End Try
    End Sub
#End Region
End Class
