' Windows form for an export tool that, on load, picks a starting mode depending on whether an
' initial SolidWorks model exists, loads that model if there is one, and fills two property combo
' boxes. The property names come from a properties.txt file in the folder given by a SolidWorks
' user preference string. Form2_Load calls leer_ruta_propiedades, which calls
' LEER_propiedades_personalizadas to fill the shared datos_propiedades array line by line, then
' copies that array into both combo boxes. The inicial flag is raised at the start of loading and
' dropped before cargar_documento runs.
Imports System.IO
Imports System.Text.RegularExpressions 'para verificar el contenido del texto para numtitulo2
Imports SolidWorks.Interop.sldworks
Imports SolidWorks.Interop.swconst
Imports System.Globalization 'para los parametros regionales
Imports Microsoft.VisualBasic.FileIO.FileSystem 'para los archivos fuera del ensamblaje o planos (materiales)
Imports System.Drawing.Printing
Imports System.ComponentModel
Imports System.Text
Imports System.EventArgs

Partial Public Class F_EXPORT_TOOL_V2
    Inherits System.Windows.Forms.Form

    Friend WithEvents ProgressBar As System.Windows.Forms.ProgressBar
    Private WithEvents btCancelarProceso As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents B_MARCAR_todos2 As System.Windows.Forms.Button
    Friend WithEvents B_DESMARCAR_TODOS2 As System.Windows.Forms.Button
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents B_cargar_listado As System.Windows.Forms.Button
    Public WithEvents Check_reemplazar_archivo As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents B_INICIAR As System.Windows.Forms.Button
    Friend WithEvents B_SALIR As System.Windows.Forms.Button
    Friend WithEvents b_seleccionar_ruta As System.Windows.Forms.RadioButton
    Friend WithEvents T_nueva_ruta As System.Windows.Forms.TextBox
    Friend WithEvents b_misma_ubic_doc As System.Windows.Forms.RadioButton
    Friend WithEvents BrowseButton As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckedListBox_dibujo As System.Windows.Forms.CheckedListBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckedListBox_MODEL As System.Windows.Forms.CheckedListBox
    Friend WithEvents TITULO As System.Windows.Forms.Label
    Friend WithEvents hiloSegundoPlano As System.ComponentModel.BackgroundWorker
    Friend WithEvents R_ubi_personalizada As System.Windows.Forms.RadioButton
    ' radiobot nuevos
    Friend WithEvents R_hojas_mismo_archivo As System.Windows.Forms.RadioButton
    Friend WithEvents R_hojas_separadas As System.Windows.Forms.RadioButton
    Private value As Boolean

    Friend WithEvents TextBoxLvItem As TextBox

    Private inicial As Boolean 'controla que no se pasen varias veces por el formload y que no se ejecuten los eventos del setindex
    Private sin_doc_activo_inicial As Boolean 'carga el formulario cuando se ha lanzado la aplicación por que no hay doc inicial


    Private Sub Form2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        inicial = True
        ' Built in code on every load and added to the form's controls.
        TextBoxLvItem = New TextBox With {.Visible = True}

        Me.Controls.Add(TextBoxLvItem)

        ' comprobar si es necesario volver a cargar el documento activo

        If swmodel_inicial Is Nothing Then
            sin_doc_activo_inicial = True 'para recordar que se inicio sin doc
            R_seleccionar_carpeta.Checked = True
        Else
            sin_doc_activo_inicial = False
            R_modelo_actual.Checked = True
            ' Path printing is wrapped so that a null model or a failed call does not stop the
            ' load.
            Try
                Debug.Print(swmodel_inicial.GetPathName)
                Debug.Print(swmodel.GetPathName)
            Catch ex As Exception

            End Try
            Try
                ' inicial is cleared before cargar_documento so that code guarded by the flag
                ' still runs while the document loads.
                inicial = False
                cargar_documento()
            Catch ex As Exception

            End Try

        End If
        ' Cleared here as well for the branch without an initial model, where it is still True.
        inicial = False

        Try
            T_nueva_ruta.Enabled = False
        Catch ex As Exception
        End Try

        Try
            ' Any failure while reading the property file is swallowed, so the form still opens.
            leer_ruta_propiedades()
        Catch ex As Exception

        End Try

        C_VALORES_ESPECIALES.Items.Add("FileName")
        C_VALORES_ESPECIALES.Items.Add("ConfigName/Sheet")

    End Sub
    Public Sub leer_ruta_propiedades()
        ' Both lists are cleared first so that a repeated call does not duplicate entries.
        C_PG_MODELO.Items.Clear()
        C_PP_MODELO.Items.Clear()
        Try
            Dim vasd As Object
            ' The preference string is used as a folder path, and properties.txt is joined to it
            ' with a backslash.
            vasd = swApp2.GetUserPreferenceStringValue(25)
            LEER_propiedades_personalizadas(vasd & "\properties.txt")


            ' If no file has ever been read, the array is Nothing, AddRange throws, and the error
            ' is swallowed, which leaves the list empty. If the array still holds an earlier read,
            ' those older names are added again.
            Try
                C_PG_MODELO.Items.AddRange(datos_propiedades)
            Catch ex As Exception

            End Try
            Try
                C_PP_MODELO.Items.AddRange(datos_propiedades)
            Catch ex As Exception

            End Try
        Catch ex As Exception

        End Try

    End Sub

    ' LEEMOS TODAS LAS PROPIEDADES DEL ARCHIVO TXT
    Dim datos_propiedades() As String
    Public Function LEER_propiedades_personalizadas(ByVal source As String) As String
        Dim prstring As String = Nothing
        Dim sourceListCombinacions As New ArrayList

        If My.Computer.FileSystem.FileExists(source) Then
            Dim sr As System.IO.StreamReader
            sr = New System.IO.StreamReader(source)

            ' The shared counter i is reset here and also serves as the next free index. After a
            ' three-line file the array has indices 0 to 2 and i is 3.
            i = 0

            Do
                prstring = sr.ReadLine
                If prstring IsNot Nothing Then
                    ' An error inside the loop jumps to sigue, which skips that line and goes
                    ' straight to the loop test.
                    On Error GoTo sigue
                    ' ReDim Preserve grows the array by one slot per line and keeps earlier
                    ' entries. For an empty file nothing is resized, so the array keeps whatever
                    ' it held before.
                    ReDim Preserve datos_propiedades(i)
                    datos_propiedades(i) = prstring

                    i = i + 1

                End If
sigue:
            Loop Until prstring Is Nothing

            sr.Close()
        Else
            ' A missing file shows a critical message with the full path and leaves
            ' datos_propiedades unchanged.
            MsgBox("No se puede leer el archivo de configuración de propiedades personalizadas " + vbCrLf + source, MsgBoxStyle.Critical, "error")
        End If
    End Function
End Class
