' Holds the task-pane control's colour and state fields, builds its designer components in the
' constructor and frees them on disposal.
Imports EdmLib
Imports SolidWorks.Interop.sldworks
Imports SolidWorks.Interop.swconst
Imports SolidWorksTools
Imports System
Imports System.Collections.Generic
Imports System.ComponentModel


Partial Public Class SWTaskpaneHost_ZalvaRa
    Inherits System.Windows.Forms.UserControl

    Private graceDays As Integer = 15
    ''' <summary>
    ''' Colours are kept as packed ARGB integers, so opaque white becomes &amp;HFFFFFFFF, which is
    ''' -1 as an Integer.
    ''' </summary>
    Private colorFondoQR As Integer = System.Drawing.Color.FromArgb(255, 255, 255, 255).ToArgb()
    ''' <summary>
    ''' Opaque black packs to &amp;HFF000000, which is -16777216.
    ''' </summary>
    Private colorQR As Integer = System.Drawing.Color.FromArgb(255, 0, 0, 0).ToArgb()
    Private IMAGEN_QR_GUARDADA As Boolean = False
    Private IDIOMA_INSTALACION As String = "ES"

    Public Sub New()
        InitializeComponent()
    End Sub

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso (components IsNot Nothing) Then
                components.Dispose()
            End If
        Finally
            ' This sits in Finally, so base disposal runs even if freeing the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
