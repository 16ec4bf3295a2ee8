' Stand-in for the RibbonWinForms control library (not served by the package registry): the ribbon,
' its tabs, panels and items with the members that Form1 uses, shown with plain Windows Forms
' controls. A click on an item raises its Click; an item with drop-down entries then lists them, and
' a click on an entry raises that entry's Click.
Imports System.Collections.ObjectModel

Namespace System.Windows.Forms
    Public Enum RibbonElementSizeMode
        None
        Overflow
    End Enum

    Public Enum RibbonArrowDirection
        Down
        Left
    End Enum

    ''' <summary>A list that hands each added entry on to its owner.</summary>
    Public Class RibbonCollection(Of T)
        Inherits Collection(Of T)
        Private ReadOnly _added As Action(Of T)

        Friend Sub New(added As Action(Of T))
            _added = added
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As T)
            MyBase.InsertItem(index, item)
            _added(item)
        End Sub
    End Class

    Public Class Ribbon
        Inherits Control
        Private ReadOnly _pages As New TabControl With {.Dock = DockStyle.Fill}
        Private ReadOnly _quickBar As New FlowLayoutPanel With {.Dock = DockStyle.Top, .Height = 28}

        ''' <summary>
        ''' Minimized is only stored in this stub and changes nothing on screen, unlike the ribbon
        ''' library, where a minimized ribbon hides its tabs' panels.
        ''' </summary>
        Public Property Minimized As Boolean
        Public Property OrbImage As Image
        Public Property TabsMargin As Padding
        Public ReadOnly Property OrbDropDown As New RibbonOrbDropDown
        Public ReadOnly Property QuickAcessToolbar As RibbonQuickAccessToolbar
        Public ReadOnly Property Tabs As RibbonCollection(Of RibbonTab)

        Public Sub New()
            Controls.Add(_pages)
            Controls.Add(_quickBar)
            QuickAcessToolbar = New RibbonQuickAccessToolbar(_quickBar)
            Tabs = New RibbonCollection(Of RibbonTab)(Sub(t) _pages.TabPages.Add(t.Page))
        End Sub
    End Class

    Public Class RibbonOrbDropDown
        Public Property BorderRoundness As Integer
        Public Property Location As Point
        Public Property Name As String
        Public Property Size As Size
        Public Property TabIndex As Integer
        Public ReadOnly Property MenuItems As New List(Of RibbonItem)
    End Class

    Public Class RibbonQuickAccessToolbar
        Public ReadOnly Property Items As RibbonCollection(Of RibbonItem)

        Friend Sub New(bar As Control)
            Items = New RibbonCollection(Of RibbonItem)(Sub(i) bar.Controls.Add(i.View))
        End Sub
    End Class

    Public Class RibbonTab
        Friend ReadOnly Page As New TabPage
        Private ReadOnly _row As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .WrapContents = False, .AutoScroll = True}
        Public ReadOnly Property Panels As RibbonCollection(Of RibbonPanel)

        Public Sub New()
            Page.Controls.Add(_row)
            Panels = New RibbonCollection(Of RibbonPanel)(Sub(p) _row.Controls.Add(p.Box))
        End Sub

        Public Property Text As String
            Get
                Return Page.Text
            End Get
            Set(value As String)
                Page.Text = value
            End Set
        End Property
    End Class

    Public Class RibbonPanel
        Friend ReadOnly Box As New GroupBox With {.Height = 76}
        Private ReadOnly _flow As New Spalten With {.Dock = DockStyle.Fill, .FlowDirection = FlowDirection.TopDown}
        Public ReadOnly Property Items As RibbonCollection(Of RibbonItem)

        Public Sub New()
            Box.Controls.Add(_flow)
            Items = New RibbonCollection(Of RibbonItem)(Sub(i) _flow.Controls.Add(i.View))
        End Sub

        ''' <summary>Items in columns; the box takes the columns' width.</summary>
        Private Class Spalten
            Inherits FlowLayoutPanel

            Protected Overrides Sub OnLayout(e As LayoutEventArgs)
                MyBase.OnLayout(e)
                Dim rechts = 0
                For Each c As Control In Controls
                    rechts = Math.Max(rechts, c.Right + c.Margin.Right)
                Next
                If Parent IsNot Nothing AndAlso Parent.Width <> rechts + 12 Then Parent.Width = rechts + 12
            End Sub
        End Class

        Public Property Text As String
            Get
                Return Box.Text
            End Get
            Set(value As String)
                Box.Text = value
            End Set
        End Property
    End Class

    Public MustInherit Class RibbonItem
        Friend ReadOnly View As Control
        Private _visible As Boolean = True
        Public Event Click As EventHandler
        ''' <summary>
        ''' Image, SmallImage, ToolTip and ToolTipTitle are only stored in this stub and never
        ''' shown, unlike the ribbon library, which draws an item's image and shows its tooltip on
        ''' hover.
        ''' </summary>
        Public Property Image As Image
        Public Property SmallImage As Image
        Public Property ToolTip As String
        Public Property ToolTipTitle As String
        Public Property MaxSizeMode As RibbonElementSizeMode
        Public Property DropDownArrowDirection As RibbonArrowDirection
        Public ReadOnly Property DropDownItems As New List(Of RibbonItem)

        Protected Sub New(view As Control)
            Me.View = view
            view.AutoSize = True
            view.Margin = New Padding(1)
            AddHandler view.Click, Sub() PerformClick()
        End Sub

        Public Overridable Property Text As String
            Get
                Return View.Text
            End Get
            Set(value As String)
                View.Text = value
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                View.Visible = value
            End Set
        End Property

        Public Sub PerformClick()
            RaiseEvent Click(Me, EventArgs.Empty)
            If DropDownItems.Count = 0 Then Return
            Dim menu As New ContextMenuStrip
            For Each entry In DropDownItems
                Dim chosen = entry
                menu.Items.Add(entry.Text, Nothing, Sub() Me.Chosen(chosen))
            Next
            menu.Show(View, New Point(0, View.Height))
        End Sub

        Protected Overridable Sub Chosen(entry As RibbonItem)
            entry.PerformClick()
        End Sub
    End Class

    Public Class RibbonButton
        Inherits RibbonItem

        Public Sub New()
            MyBase.New(New Button With {.FlatStyle = FlatStyle.Flat})
        End Sub
    End Class

    Public Class RibbonOrbMenuItem
        Inherits RibbonButton
    End Class

    Public Class RibbonOrbRecentItem
        Inherits RibbonButton
    End Class

    Public Class RibbonLabel
        Inherits RibbonItem

        Public Sub New()
            MyBase.New(New Label With {.Cursor = Cursors.Hand})
        End Sub
    End Class

    Public Class RibbonSeparator
        Inherits RibbonItem

        Public Sub New()
            MyBase.New(New Label)
            View.AutoSize = False
            View.Size = New Size(2, 16)
        End Sub
    End Class

    Public Class RibbonCheckBox
        Inherits RibbonItem

        Public Enum CheckBoxStyle
            CheckBox
            RadioButton
        End Enum

        Public Property Style As CheckBoxStyle

        Public Sub New()
            MyBase.New(New CheckBox With {.AutoCheck = False})
        End Sub

        Public Property Checked As Boolean
            Get
                Return CType(View, CheckBox).Checked
            End Get
            Set(value As Boolean)
                CType(View, CheckBox).Checked = value
            End Set
        End Property
    End Class

    Public Class RibbonTextBox
        Inherits RibbonItem
        Private _label As String

        Public Sub New()
            MyBase.New(New TextBox)
        End Sub

        Public Overrides Property Text As String
            Get
                Return _label
            End Get
            Set(value As String)
                _label = value
            End Set
        End Property

        Public Property TextBoxText As String
            Get
                Return View.Text
            End Get
            Set(value As String)
                View.Text = value
            End Set
        End Property
    End Class

    ''' <summary>Shows "Text: TextBoxText"; a chosen entry's text becomes the TextBoxText.</summary>
    Public Class RibbonComboBox
        Inherits RibbonItem
        Private _label As String
        Private _value As String

        Public Property TextBoxWidth As Integer

        Public Sub New()
            MyBase.New(New Button With {.FlatStyle = FlatStyle.Flat})
        End Sub

        Public Overrides Property Text As String
            Get
                Return _label
            End Get
            Set(value As String)
                _label = value
                View.Text = _label & ": " & _value & " ▾"
            End Set
        End Property

        Public Property TextBoxText As String
            Get
                Return _value
            End Get
            Set(value As String)
                _value = value
                Text = _label
            End Set
        End Property

        Protected Overrides Sub Chosen(entry As RibbonItem)
            TextBoxText = entry.Text
            MyBase.Chosen(entry)
        End Sub
    End Class
End Namespace
