' Declares the shared state of a COM-visible Windows Forms user control, registered under the
' ProgId "SWTaskpaneHost_ZalvaRa.SWTaskPane". The fields cover ListView hit testing, QR-related
' arrays, a SolidWorks model, file system and FTP objects, and Excel interop.
Imports ThoughtWorks.QRCode.Codec
Imports SolidWorks.Interop.sldworks
Imports SolidWorks.Interop.swconst
Imports SolidWorks.Interop.swdocumentmgr
Imports System.String
Imports System.Math
Imports System.Drawing.Printing
Imports System.Net.FtpClient.Extensions
Imports System.Net.FtpClient.Http
Imports Microsoft.Office.Interop.Excel
Imports System.Xml.XPath

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
<System.Runtime.InteropServices.ComVisible(True)>
<System.Runtime.InteropServices.ProgId("SWTaskpaneHost_ZalvaRa.SWTaskPane")>
Partial Public Class SWTaskpaneHost_ZalvaRa
    Inherits System.Windows.Forms.UserControl
    Friend WithEvents GroupBox_GALVOTO As System.Windows.Forms.GroupBox
    Friend WithEvents B_aw_galvoto As System.Windows.Forms.Button
    Private activatorGui As Object


#Region "Código generado por el Diseñador de Windows Forms "
#End Region
    ''' <summary>
    ''' The ProgId attribute on the class repeats this text, so both must change together.
    ''' </summary>
    Public Const SWTASKPANE_PROGID As String = "SWTaskpaneHost_ZalvaRa.SWTaskPane"

    ''' <summary>
    ''' Together with the next three fields, this holds one ListView hit test: the item, the hit
    ''' info, the sub-item and the last hit point.
    ''' </summary>
    Private lvItem As ListViewItem
    Private ht As ListViewHitTestInfo
    Private subItem As ListViewItem.ListViewSubItem
    Private LVUsersLastHit As System.Drawing.Point

    'Declaración de variables
    Private item As Object
    Private x As Object
    Private y As Object
    Private selectedSubItem As Object


    ''' <summary>
    ''' No bounds are set here, so these arrays stay Nothing until they are assigned.
    ''' </summary>
    Private vector_modelos_qr As Object(,)
    Private vector_propiedades_hoja_qr As Object(,)
    Private vector_propiedades_PERSONALIZADAS_MODELO_qr As Object(,)
    Private vector_propiedades_GENERAL_MODELO_qr As Object(,)
    Private SWMODEL_TEMP_QR As ModelDoc2
    Private CONF_REF_MODEL_QR As String
    Private IMAGEN_QR_print As System.Windows.Forms.PictureBox
    Private fs_local As Fs
    Private ftp As Ftp

    ''' <summary>
    ''' Excel and DesignTable references; none is created in this declaration.
    ''' </summary>
    Private appexcel As Microsoft.Office.Interop.Excel.Application
    Private WOOKSHEET As Microsoft.Office.Interop.Excel.Worksheet
    Private swDesTable As DesignTable

End Class
