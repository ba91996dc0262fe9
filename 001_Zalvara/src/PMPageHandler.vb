' Handles events from a SolidWorks PropertyManager page; most callbacks do nothing or show fixed
' test messages, and the working path runs through one combo box and the close event. When the
' combo box whose id matches Variables_Globales.list_combo_cambiar_vistas changes, the selected
' item's text is stored in valor_actual_combo_cambiar_vistas. Closing the page with OK passes that
' stored text to cambiar_vistas. It sets that text as the configuration of the views walked from
' swDraw and of its BOM tables, changes two drafting preferences on swmodel, and rebuilds the
' active document. Init must run first so iSwApp is set before any message or rebuild uses it.
Imports SolidWorks.Interop.sldworks
Imports SolidWorks.Interop.swconst
Imports SolidWorks.Interop.swpublished

Public Class PMPageHandler
    Implements SolidWorks.Interop.swpublished.PropertyManagerPage2Handler9

    ''' <summary>
    ''' The application object used for message boxes and, in cambiar_vistas, for reaching the
    ''' active document.
    ''' </summary>
    Private iSwApp As SldWorks
    Private userAddin As SwAddin

    ''' <summary>
    ''' Stores the application and add-in references; the Integer result is Nothing, which Visual
    ''' Basic turns into 0.
    ''' </summary>
    Public Function Init(ByVal sw As SldWorks, ByVal addin As SwAddin) As Integer
        iSwApp = sw
        userAddin = addin
        Return Nothing
    End Function

    ''' <summary>
    ''' Only writes the current Debug.IndentSize to the debug output.
    ''' </summary>
    Public Sub AfterClose() Implements SolidWorks.Interop.swpublished.PropertyManagerPage2Handler9.AfterClose
        Dim intVal = Debug.IndentSize
        Debug.WriteLine(intVal)

    End Sub

    Public Sub OnCheckboxCheck(ByVal id As Integer, ByVal status As Boolean) Implements SolidWorks.Interop.swpublished.PropertyManagerPage2Handler9.OnCheckboxCheck

    End Sub

    ''' <summary>
    ''' Writes Debug.IndentSize to the debug output, then acts on the close reason; any reason other
    ''' than OK or Cancel is ignored.
    ''' </summary>
    Public Sub OnClose(ByVal reason As Integer) Implements SolidWorks.Interop.swpublished.PropertyManagerPage2Handler9.OnClose

        Dim intVal = Debug.IndentSize
        Debug.WriteLine(intVal)
        ' Cancel leaves the drawing unchanged.
        If reason = swPropertyManagerPageCloseReasons_e.swPropertyManagerPageClose_Cancel Then

        ElseIf reason = swPropertyManagerPageCloseReasons_e.swPropertyManagerPageClose_Okay Then

            ' Uses the text stored by the last OnComboboxSelectionChanged for the view combo, so
            ' if the user never picked an item, whatever that value already holds is applied.
            Call Me.cambiar_vistas(valor_actual_combo_cambiar_vistas)

        End If

    End Sub

    Public Sub OnComboboxEditChanged(ByVal id As Integer, ByVal text As String) Implements SolidWorks.Interop.swpublished.PropertyManagerPage2Handler9.OnComboboxEditChanged

    End Sub

    ''' <summary>
    ''' Returns -1 for every ActiveX control, whatever its id or status.
    ''' </summary>
    Public Function OnActiveXControlCreated(ByVal id As Integer, ByVal status As Boolean) As Integer Implements SolidWorks.Interop.swpublished.PropertyManagerPage2Handler9.OnActiveXControlCreated


        Return -1

    End Function

    Public Sub OnButtonPress(ByVal id As Integer) Implements SolidWorks.Interop.swpublished.PropertyManagerPage2Handler9.OnButtonPress

    End Sub

    ''' <summary>
    ''' Other combo boxes are ignored; only the view combo updates the stored value.
    ''' </summary>
    Public Sub OnComboboxSelectionChanged(ByVal id As Integer, ByVal item As Integer) Implements SolidWorks.Interop.swpublished.PropertyManagerPage2Handler9.OnComboboxSelectionChanged

        If id = Variables_Globales.list_combo_cambiar_vistas Then

            ' The text is read from combobox1's current selection rather than from the item index
            ' passed in, so the stored value is the visible item text that cambiar_vistas later
            ' uses as a configuration name.
            valor_actual_combo_cambiar_vistas = combobox1.ItemText(combobox1.CurrentSelection)
            Debug.Print(valor_actual_combo_cambiar_vistas)

        End If

    End Sub

    Public Sub OnGroupCheck(ByVal id As Integer, ByVal status As Boolean) Implements SolidWorks.Interop.swpublished.PropertyManagerPage2Handler9.OnGroupCheck

    End Sub

    ''' <summary>
    ''' Reacts only to group ids 0 and 1; any other group expands or collapses without a message.
    ''' </summary>
    Public Sub OnGroupExpand(ByVal id As Integer, ByVal status As Boolean) Implements SolidWorks.Interop.swpublished.PropertyManagerPage2Handler9.OnGroupExpand
        ' Display a message based on the expanded state of the group
        Select Case id
            Case 0
                If status Then
                    iSwApp.SendMsgToUser2("Group 1 was expanded", swMessageBoxIcon_e.swMbInformation, swMessageBoxBtn_e.swMbOk)
                Else
                    iSwApp.SendMsgToUser2("Group 1 was collapsed", swMessageBoxIcon_e.swMbInformation, swMessageBoxBtn_e.swMbOk)
                End If

            Case 1
                If status Then
                    iSwApp.SendMsgToUser2("Group 2 was expanded", swMessageBoxIcon_e.swMbInformation, swMessageBoxBtn_e.swMbOk)
                Else
                    iSwApp.SendMsgToUser2("Group 2 was collapsed", swMessageBoxIcon_e.swMbInformation, swMessageBoxBtn_e.swMbOk)
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Returning True for OnHelp, OnNextPage and OnPreviousPage reports these events as handled.
    ''' </summary>
    Public Function OnHelp() As Boolean Implements SolidWorks.Interop.swpublished.PropertyManagerPage2Handler9.OnHelp

        Return True

    End Function

    Public Sub OnListboxSelectionChanged(ByVal id As Integer, ByVal item As Integer) Implements SolidWorks.Interop.swpublished.PropertyManagerPage2Handler9.OnListboxSelectionChanged

    End Sub

    Public Function OnNextPage() As Boolean Implements SolidWorks.Interop.swpublished.PropertyManagerPage2Handler9.OnNextPage

        Return True

    End Function

    Public Sub OnNumberboxChanged(ByVal id As Integer, ByVal val As Double) Implements SolidWorks.Interop.swpublished.PropertyManagerPage2Handler9.OnNumberboxChanged

    End Sub

    ''' <summary>
    ''' Only option ids 3, 4 and 5 produce a message; other ids fall through silently.
    ''' </summary>
    Public Sub OnOptionCheck(ByVal id As Integer) Implements SolidWorks.Interop.swpublished.PropertyManagerPage2Handler9.OnOptionCheck

        Select Case id

            Case 3
                iSwApp.SendMsgToUser2("The first option was clicked", swMessageBoxIcon_e.swMbInformation, swMessageBoxBtn_e.swMbOk)
            Case 4
                iSwApp.SendMsgToUser2("The second option was clicked", swMessageBoxIcon_e.swMbInformation, swMessageBoxBtn_e.swMbOk)
            Case 5
                iSwApp.SendMsgToUser2("The third option was clicked", swMessageBoxIcon_e.swMbInformation, swMessageBoxBtn_e.swMbOk)

        End Select

    End Sub

    Public Function OnPreviousPage() As Boolean Implements SolidWorks.Interop.swpublished.PropertyManagerPage2Handler9.OnPreviousPage

        Return True

    End Function

    Public Sub OnSelectionboxCalloutCreated(ByVal id As Integer) Implements SolidWorks.Interop.swpublished.PropertyManagerPage2Handler9.OnSelectionboxCalloutCreated

    End Sub

    Public Sub OnSelectionboxCalloutDestroyed(ByVal id As Integer) Implements SolidWorks.Interop.swpublished.PropertyManagerPage2Handler9.OnSelectionboxCalloutDestroyed

    End Sub

    Public Sub OnSelectionboxFocusChanged(ByVal Id As Integer) Implements SolidWorks.Interop.swpublished.PropertyManagerPage2Handler9.OnSelectionboxFocusChanged

    End Sub

    Public Sub OnSelectionboxListChanged(ByVal id As Integer, ByVal item As Integer) Implements SolidWorks.Interop.swpublished.PropertyManagerPage2Handler9.OnSelectionboxListChanged

    End Sub

    Public Sub OnTextboxChanged(ByVal id As Integer, ByVal text As String) Implements SolidWorks.Interop.swpublished.PropertyManagerPage2Handler9.OnTextboxChanged

    End Sub

#Region "Functions that were added in PropertyManagerPage2Handler6"
    Public Sub AfterActivation() Implements SolidWorks.Interop.swpublished.PropertyManagerPage2Handler9.AfterActivation

    End Sub

    ''' <summary>
    ''' No value is assigned, so the function returns the default False.
    ''' </summary>
    Public Function OnKeystroke(ByVal Wparam As Integer, ByVal Message As Integer, ByVal Lparam As Integer, ByVal Id As Integer) As Boolean Implements SolidWorks.Interop.swpublished.PropertyManagerPage2Handler9.OnKeystroke

    End Function

    Public Sub OnPopupMenuItem(ByVal Id As Integer) Implements SolidWorks.Interop.swpublished.PropertyManagerPage2Handler9.OnPopupMenuItem

    End Sub

    Public Sub OnPopupMenuItemUpdate(ByVal Id As Integer, ByRef retval As Integer) Implements SolidWorks.Interop.swpublished.PropertyManagerPage2Handler9.OnPopupMenuItemUpdate

    End Sub

    ''' <summary>
    ''' Nothing converts to False for a Boolean result.
    ''' </summary>
    Public Function OnPreview() As Boolean Implements SolidWorks.Interop.swpublished.PropertyManagerPage2Handler9.OnPreview
        Return Nothing
    End Function

#End Region

#Region "Functions that were added in PropertyManagerPage2Handler9"
    Public Sub OnSliderPositionChanged(ByVal Id As Integer, ByVal Value As Double) Implements SolidWorks.Interop.swpublished.PropertyManagerPage2Handler9.OnSliderPositionChanged

    End Sub

    Public Sub OnSliderTrackingCompleted(ByVal Id As Integer, ByVal Value As Double) Implements SolidWorks.Interop.swpublished.PropertyManagerPage2Handler9.OnSliderTrackingCompleted

    End Sub

    ''' <summary>
    ''' Like OnTabClicked and OnWindowFromHandleControlCreated, it assigns no result, so it returns
    ''' the type's default (False or 0).
    ''' </summary>
    Public Function OnSubmitSelection(ByVal Id As Integer, ByVal Selection As Object, ByVal SelType As Integer, ByRef ItemText As String) As Boolean Implements SolidWorks.Interop.swpublished.PropertyManagerPage2Handler9.OnSubmitSelection

    End Function

    Public Function OnTabClicked(ByVal Id As Integer) As Boolean Implements SolidWorks.Interop.swpublished.PropertyManagerPage2Handler9.OnTabClicked

    End Function

    Public Sub OnUndo() Implements SolidWorks.Interop.swpublished.PropertyManagerPage2Handler9.OnUndo

    End Sub

    Public Sub OnWhatsNew() Implements SolidWorks.Interop.swpublished.PropertyManagerPage2Handler9.OnWhatsNew

    End Sub

    Public Function OnWindowFromHandleControlCreated(ByVal Id As Integer, ByVal Status As Boolean) As Integer Implements SolidWorks.Interop.swpublished.PropertyManagerPage2Handler9.OnWindowFromHandleControlCreated

    End Function

#End Region

    Sub OnGainedFocus(ByVal Id As Integer) Implements SolidWorks.Interop.swpublished.PropertyManagerPage2Handler9.OnGainedFocus

    End Sub

    Sub OnListboxRMBUp(ByVal Id As Integer, ByVal PosX As Integer, ByVal PosY As Integer) Implements SolidWorks.Interop.swpublished.PropertyManagerPage2Handler9.OnListboxRMBUp

    End Sub

    Sub OnLostFocus(ByVal Id As Integer) Implements SolidWorks.Interop.swpublished.PropertyManagerPage2Handler9.OnLostFocus

    End Sub

    Sub OnRedo() Implements SolidWorks.Interop.swpublished.PropertyManagerPage2Handler9.OnRedo

    End Sub

    Sub OnNumberBoxTrackingCompleted(ByVal id As Integer, ByVal val As Double) Implements SolidWorks.Interop.swpublished.PropertyManagerPage2Handler9.OnNumberBoxTrackingCompleted

    End Sub

    ''' <summary>
    ''' Takes a configuration name and applies it in four steps: the drafting preferences, each
    ''' view, each BOM table, and a final rebuild.
    ''' </summary>
    Public Function cambiar_vistas(ByVal valor_actual_combo As String) As Boolean
        ' swView is the cursor for the view loop below and must start from swDraw's first view
        ' before the loop runs.
        swView = swDraw.GetFirstView

        Dim swDrawingView As Boolean

        Dim linkDrawingView As Boolean

        ' Any exception from these preference calls is caught and discarded, so the view and BOM
        ' updates still run.
        Try

            Dim defaultValue As Object
            Dim textFormat As SolidWorks.Interop.sldworks.TextFormat


            ' The text format for preference id 11 is read, its character height is set to 8
            ' points, and the whole format object is written back, because only a full TextFormat
            ' can be set.
            defaultValue = swmodel.Extension.GetUserPreferenceTextFormat(11, swUserPreferenceOption_e.swDetailingNoOptionSpecified)
            textFormat = defaultValue
            textFormat.CharHeightInPts = 8
            swDrawingView = swmodel.Extension.SetUserPreferenceTextFormat(11, swUserPreferenceOption_e.swDetailingNoOptionSpecified, textFormat)

            ' Turns on the toggle with id 254 for the model; the Boolean result only goes into a
            ' local.
            linkDrawingView = swmodel.Extension.SetUserPreferenceToggle(254, swUserPreferenceOption_e.swDetailingNoOptionSpecified, True)

        Catch ex As Exception

        End Try

        ' numview ends up equal to the number of views visited, for example 3 if the loop runs
        ' three times.
        Dim numview As Integer = 0

        While Not swView Is Nothing

            ' Views whose model is not loaded are loaded first, so the configuration assignment
            ' below has a model to refer to.
            If swView.IsModelLoaded = False Then
                swDrawingView = swView.LoadModel
            End If
            ' Every visited view gets the same configuration name, with no check that the
            ' referenced model has a configuration by that name.
            swView.ReferencedConfiguration = valor_actual_combo
            swView = swView.GetNextView
            numview = numview + 1

        End While


        Dim swFeature As Feature
        Dim swBOMFeature As BomFeature
        Dim refModelName As String
        Dim refConfiguration As String


        ' Walks the drawing's feature list from the first feature, printing each name to the debug
        ' output.
        swFeature = swDraw.FirstFeature

        While Not swFeature Is Nothing
            Debug.Print(swFeature.Name)

            ' The type name is compared as an exact string, so only features reporting "BomFeat"
            ' are treated as BOM tables.
            If swFeature.GetTypeName = "BomFeat" Then

                swBOMFeature = swFeature.GetSpecificFeature2
                refModelName = swBOMFeature.GetReferencedModelName
                Debug.Print("Modelo de referencia de Tabla:  " + refModelName)

                refConfiguration = swBOMFeature.Configuration
                Debug.Print("Configuración de referencia de tabla:  " + refConfiguration)

                ' The old referenced model and configuration are printed before this assignment,
                ' so the debug output shows each table's state before the change.
                swBOMFeature.Configuration = valor_actual_combo


            End If

            swFeature = swFeature.GetNextFeature
        End While


        Dim swActiveModel As ModelDoc2
        Dim longstatus As Boolean
        ' The rebuild targets whatever document is active at that moment, taken from iSwApp rather
        ' than from swDraw or swmodel.
        swActiveModel = iSwApp.ActiveDoc


        ' Rebuilding after the configuration changes makes the views and tables redraw with the
        ' new configuration; the returned status is kept only in a local.
        longstatus = swActiveModel.EditRebuild3()


        ' Any path that reaches the end returns True, whatever the preference, load or rebuild
        ' calls reported.
        Return True

    End Function

End Class
