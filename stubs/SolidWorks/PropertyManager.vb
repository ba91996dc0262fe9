' Stand-in for the CAD host's interop (not the real product): property manager pages. Show2 shows the page as a
' small window (its group boxes and combo boxes, OK and Cancel) that calls the add-in's handler as the host does;
' Close(Okay) does the same from code.
Imports SolidWorks.Interop.swconst
Imports SolidWorks.Interop.swpublished

Namespace SolidWorks.Interop.sldworks

    Public Class PropertyManagerPage2
        Friend ReadOnly Handler As PropertyManagerPage2Handler9
        Public ReadOnly Title As String
        Friend ReadOnly Controls As New List(Of Object)
        Private window As Form

        Friend Sub New(ByVal title As String, ByVal handler As Object)
            Me.Title = title
            Me.Handler = TryCast(handler, PropertyManagerPage2Handler9)
        End Sub

        Public Function AddGroupBox(ByVal Id As Integer, ByVal Caption As String, ByVal Options As Integer) As Object
            Dim g As New PropertyManagerPageGroup(Me, Id, Caption)
            Controls.Add(g)
            Return g
        End Function

        ''' <summary>
        ''' Any control type other than a combo box gives Nothing in this stub and adds nothing to
        ''' the page, unlike the host, which makes check boxes, text boxes, buttons and its other
        ''' control types.
        ''' </summary>
        Public Function AddControl2(ByVal Id As Integer, ByVal ControlType As Integer, ByVal Caption As String, ByVal LeftAlign As Integer, ByVal Options As Integer, ByVal Tip As String) As Object
            If ControlType <> swPropertyManagerPageControlType_e.swControlType_Combobox Then Return Nothing
            Dim c As New PropertyManagerPageCombobox(Me, Id, Caption)
            Controls.Add(c)
            Return c
        End Function

        Public Function Show2(ByVal Options As Integer) As Integer
            SldWorks.Current?.SetActivePage(Me)
            window = New Form With {.Text = Title, .Width = 260, .Height = 80 + 50 * Controls.Count, .FormBorderStyle = FormBorderStyle.FixedToolWindow}
            Dim y = 8
            ' Only combo boxes are drawn here, so a group box gets no frame or caption in this
            ' window, unlike the host, which shows each group with its caption.
            For Each c In Controls.OfType(Of PropertyManagerPageCombobox)()
                window.Controls.Add(New Label With {.Text = c.Caption, .Left = 8, .Top = y, .Width = 220})
                Dim box As New ComboBox With {.Left = 8, .Top = y + 20, .Width = 220, .DropDownStyle = ComboBoxStyle.DropDownList}
                box.Items.AddRange(c.Items.ToArray())
                If c.CurrentSelection >= 0 AndAlso c.CurrentSelection < c.Items.Count Then box.SelectedIndex = c.CurrentSelection
                Dim cb = c
                AddHandler box.SelectedIndexChanged, Sub() cb.Pick(box.SelectedIndex)
                window.Controls.Add(box)
                y += 50
            Next
            Dim ok As New Button With {.Text = "OK", .Left = 8, .Top = y + 4}
            Dim cancel As New Button With {.Text = "Cancel", .Left = 100, .Top = y + 4}
            AddHandler ok.Click, Sub() Close(True)
            AddHandler cancel.Click, Sub() Close(False)
            window.Controls.Add(ok)
            window.Controls.Add(cancel)
            window.Show()
            Handler?.AfterActivation()
            Return 0
        End Function

        ''' <summary>Closes the page: the handler gets OnClose (Okay or Cancel), then AfterClose.</summary>
        Public Sub Close(ByVal Okay As Boolean)
            If window IsNot Nothing Then window.Dispose() : window = Nothing
            SldWorks.Current?.SetActivePage(Nothing)
            Handler?.OnClose(If(Okay, swPropertyManagerPageCloseReasons_e.swPropertyManagerPageClose_Okay, swPropertyManagerPageCloseReasons_e.swPropertyManagerPageClose_Cancel))
            Handler?.AfterClose()
        End Sub
    End Class

    Public Class PropertyManagerPageGroup
        Private ReadOnly page As PropertyManagerPage2
        Public ReadOnly Id As Integer
        Public ReadOnly Caption As String
        Friend Sub New(ByVal page As PropertyManagerPage2, ByVal id As Integer, ByVal caption As String)
            Me.page = page : Me.Id = id : Me.Caption = caption
        End Sub

        Public Function AddControl2(ByVal Id As Integer, ByVal ControlType As Integer, ByVal Caption As String, ByVal LeftAlign As Integer, ByVal Options As Integer, ByVal Tip As String) As Object
            Return page.AddControl2(Id, ControlType, Caption, LeftAlign, Options, Tip)
        End Function
    End Class

    Public Class PropertyManagerPageCombobox
        Private ReadOnly page As PropertyManagerPage2
        Public ReadOnly Id As Integer
        Public ReadOnly Caption As String
        Friend ReadOnly Items As New List(Of String)
        Public Property CurrentSelection As Short = -1

        Friend Sub New(ByVal page As PropertyManagerPage2, ByVal id As Integer, ByVal caption As String)
            Me.page = page : Me.Id = id : Me.Caption = caption
        End Sub

        Public Sub AddItems(ByVal Texts As Object)
            If Texts Is Nothing Then Return
            If TypeOf Texts Is String Then Items.Add(CStr(Texts)) : Return
            For Each t In CType(Texts, IEnumerable)
                Items.Add(CStr(t))
            Next
        End Sub

        Public Function ItemText(ByVal Item As Short) As String
            Return If(Item >= 0 AndAlso Item < Items.Count, Items(Item), "")
        End Function

        ''' <summary>The user picks an item: the selection changes and the handler is told, as the host does.</summary>
        Public Sub Pick(ByVal Item As Integer)
            CurrentSelection = CShort(Item)
            page.Handler?.OnComboboxSelectionChanged(Id, Item)
        End Sub
    End Class

    ''' <summary>
    ''' Empty in this stub, while the host's design table has members for reading and editing its
    ''' entries.
    ''' </summary>
    Public Class DesignTable
    End Class

End Namespace
