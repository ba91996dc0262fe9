' Stand-in for the CAD host's interop (not the real product): the interfaces an add-in implements (swpublished),
' the command ids (swcommands) and the add-in helper namespace (SolidWorksTools) the add-in imports.
Namespace SolidWorks.Interop.swpublished
    ''' <summary>What the host calls on an add-in: ConnectToSW when loading it, DisconnectFromSW when unloading.</summary>
    Public Interface ISwAddin
        Function ConnectToSW(ByVal ThisSW As Object, ByVal Cookie As Integer) As Boolean
        Function DisconnectFromSW() As Boolean
    End Interface
    Public Interface SwAddin
        Inherits ISwAddin
    End Interface

    ''' <summary>The callbacks of a property manager page.</summary>
    Public Interface PropertyManagerPage2Handler9
        Sub AfterClose()
        Sub OnCheckboxCheck(id As Integer, status As Boolean)
        Sub OnClose(reason As Integer)
        Sub OnComboboxEditChanged(id As Integer, text As String)
        Function OnActiveXControlCreated(id As Integer, status As Boolean) As Integer
        Sub OnButtonPress(id As Integer)
        Sub OnComboboxSelectionChanged(id As Integer, item As Integer)
        Sub OnGroupCheck(id As Integer, status As Boolean)
        Sub OnGroupExpand(id As Integer, status As Boolean)
        Function OnHelp() As Boolean
        Sub OnListboxSelectionChanged(id As Integer, item As Integer)
        Function OnNextPage() As Boolean
        Sub OnNumberboxChanged(id As Integer, val As Double)
        Sub OnOptionCheck(id As Integer)
        Function OnPreviousPage() As Boolean
        Sub OnSelectionboxCalloutCreated(id As Integer)
        Sub OnSelectionboxCalloutDestroyed(id As Integer)
        Sub OnSelectionboxFocusChanged(Id As Integer)
        Sub OnSelectionboxListChanged(id As Integer, item As Integer)
        Sub OnTextboxChanged(id As Integer, text As String)
        Sub AfterActivation()
        Function OnKeystroke(Wparam As Integer, Message As Integer, Lparam As Integer, Id As Integer) As Boolean
        Sub OnPopupMenuItem(Id As Integer)
        Sub OnPopupMenuItemUpdate(Id As Integer, ByRef retval As Integer)
        Function OnPreview() As Boolean
        Sub OnSliderPositionChanged(Id As Integer, Value As Double)
        Sub OnSliderTrackingCompleted(Id As Integer, Value As Double)
        Function OnSubmitSelection(Id As Integer, Selection As Object, SelType As Integer, ByRef ItemText As String) As Boolean
        Function OnTabClicked(Id As Integer) As Boolean
        Sub OnUndo()
        Sub OnWhatsNew()
        Function OnWindowFromHandleControlCreated(Id As Integer, Status As Boolean) As Integer
        Sub OnGainedFocus(Id As Integer)
        Sub OnListboxRMBUp(Id As Integer, PosX As Integer, PosY As Integer)
        Sub OnLostFocus(Id As Integer)
        Sub OnRedo()
        Sub OnNumberBoxTrackingCompleted(id As Integer, val As Double)
    End Interface
End Namespace

Namespace SolidWorks.Interop.swcommands
    ''' <summary>
    ''' Only one member in this stub, unlike the host's command enum, which lists many commands.
    ''' </summary>
    Public Enum swCommands_e
        swCommands_Rebuild = 1
    End Enum
End Namespace

Namespace SolidWorksTools
    ''' <summary>
    ''' Empty in this stub, while the class of this name in the host's add-in tools has members.
    ''' </summary>
    Public Class BitmapHandler
    End Class
End Namespace

Namespace SolidWorksTools.File
    Public Class FileHelper
    End Class
End Namespace
