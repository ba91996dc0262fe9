' Keeps the form's private state: a node counter, a tree-check flag, print and export option
' flags, and QR colours. The constructor builds the controls, and Dispose releases the designer's
' components container before the base form.
Partial Public Class Aw_Treview
    Inherits System.Windows.Forms.Form

#Region "Variables"
    Private INDENTIFICADOR_NODO As Integer = 0
#End Region

#Region "Declaraciones del arbol"
    Private CheckingFromChildNode As Boolean = False
#End Region

#Region "Declaraciones de impresion"
    Private sehamodificado_tamaño_papel As Boolean = False
    Private IMPRIMIR As Boolean = False
    Private IMPRIMIR_MAS_PDF As Boolean = False
    Private IMPRIMIR_PDF As Boolean = False
    Private IMPRIMIR_DWG As Boolean = False
    Private IMPRIMIR_Dxf As Boolean = False
    Private imprimir_iso_a_color As Boolean = False
    Private imprimir_todo_a_color As Boolean = False
    Private colapsar_todo As Boolean = False
    Private exportar_hojas_separadas As Boolean = False
    Private contador_vector_impresion As Integer = 0
    Private cargar_sin_cambio_combo_conf As Boolean = True
    Private cambios_tiempo_real As Boolean = False
#End Region

#Region "Declaraciones QR"
    ''' <summary>
    ''' Colours are stored as packed ARGB integers. Opaque white (255,255,255,255) packs to
    ''' &amp;HFFFFFFFF, which reads as -1 in a signed Integer.
    ''' </summary>
    Private colorFondoQR As Integer = System.Drawing.Color.FromArgb(255, 255, 255, 255).ToArgb
    Private colorQR As Integer = System.Drawing.Color.FromArgb(255, 0, 0, 0).ToArgb
    Private IMAGEN_QR_GUARDADA As Boolean = False
    ''' <summary>
    ''' This is the only public field, so it is the one flag that code outside the form can set.
    ''' </summary>
    Public insertar_qr_en_plano As Boolean = False
#End Region


    Private FULLNAME_LISTADO As String = ""
    Private configname_LISTADO As String = ""
    Private NOMBRE_HOJA_LISTADO As String = ""

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The components container is released only on an explicit Dispose call, not when the
            ' finalizer runs.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The Finally block makes the base form's cleanup run even if components.Dispose
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
