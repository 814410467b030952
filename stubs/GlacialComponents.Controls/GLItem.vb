' Stand-in for GlacialComponents.Controls (the GlacialList list control): a row (GLItem) and its
' cells (GLSubItem). A cell has Text, Tag, Checked and an embedded Control that the list keeps
' over the cell.
Imports System.Collections.ObjectModel

''' <summary>
''' A row of a GlacialList. It is made with one sub-item per column of its list.
''' </summary>
Public Class GLItem
    Private ReadOnly _subItems As New List(Of GLSubItem)
    Friend ReadOnly ListOwner As GlacialList
    Friend Selected As Boolean

    Public Property Tag As Object

    Public Sub New(ByVal owner As GlacialList)
        ListOwner = owner
        For i As Integer = 0 To owner.Columns.Count - 1
            _subItems.Add(New GLSubItem(Me))
        Next
    End Sub

    Public ReadOnly Property SubItems() As List(Of GLSubItem)
        Get
            Return _subItems
        End Get
    End Property

    ''' <summary>The text of the first cell.</summary>
    Public Property Text() As String
        Get
            Return _subItems(0).Text
        End Get
        Set(ByVal value As String)
            _subItems(0).Text = value
        End Set
    End Property
End Class

''' <summary>
''' A cell of a GLItem. Changing it repaints the list; an embedded Control is placed over the cell.
''' </summary>
Public Class GLSubItem
    Private ReadOnly _item As GLItem
    Private _text As String = ""
    Private _checked As Boolean
    Private _control As Control

    Public Property Tag As Object

    Friend Sub New(ByVal item As GLItem)
        _item = item
    End Sub

    Public Property Text() As String
        Get
            Return _text
        End Get
        Set(ByVal value As String)
            _text = value
            _item.ListOwner.Invalidate()
        End Set
    End Property

    Public Property Checked() As Boolean
        Get
            Return _checked
        End Get
        Set(ByVal value As Boolean)
            _checked = value
            _item.ListOwner.Invalidate()
        End Set
    End Property

    Public Property Control() As Control
        Get
            Return _control
        End Get
        Set(ByVal value As Control)
            If _control IsNot Nothing Then _item.ListOwner.Controls.Remove(_control)
            _control = value
            _item.ListOwner.LayoutRows()
        End Set
    End Property
End Class

''' <summary>
''' The rows of a GlacialList. Adding or removing a row lays the list out again.
''' </summary>
Public Class GLItemCollection
    Inherits Collection(Of GLItem)

    Private ReadOnly _list As GlacialList

    Friend Sub New(ByVal list As GlacialList)
        _list = list
    End Sub

    Public Overloads Sub Remove(ByVal index As Integer)
        Me.RemoveAt(index)
    End Sub

    Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As GLItem)
        MyBase.InsertItem(index, item)
        _list.LayoutRows()
    End Sub

    Protected Overrides Sub RemoveItem(ByVal index As Integer)
        Dim item As GLItem = Me(index)
        MyBase.RemoveItem(index)
        For Each s As GLSubItem In item.SubItems
            If s.Control IsNot Nothing Then _list.Controls.Remove(s.Control)
        Next
        _list.LayoutRows()
    End Sub

    Protected Overrides Sub ClearItems()
        While Me.Count > 0
            RemoveItem(Me.Count - 1)
        End While
    End Sub
End Class
