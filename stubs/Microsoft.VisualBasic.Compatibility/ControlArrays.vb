' Stand-in for the VB6 compatibility library's control arrays: controls registered under an index
' with SetIndex, found again with Item(index) or GetIndex(control), and the array raising each
' element's Click, MouseMove, MouseUp and CheckedChanged with that element as sender.
Imports System.Collections.Generic
Imports System.ComponentModel

Namespace Microsoft.VisualBasic.Compatibility.VB6

    Public MustInherit Class BaseControlArray(Of T As Class)
        Inherits Component
        Implements ISupportInitialize

        Protected ReadOnly items As New SortedDictionary(Of Short, T)

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        Default Public ReadOnly Property Item(ByVal index As Short) As T
            Get
                Return items(index)
            End Get
        End Property

        Public ReadOnly Property Count() As Short
            Get
                Return CShort(items.Count)
            End Get
        End Property

        Public Sub SetIndex(ByVal o As T, ByVal index As Short)
            items(index) = o
            HookUp(o)
        End Sub

        Public Function GetIndex(ByVal o As T) As Short
            For Each pair As KeyValuePair(Of Short, T) In items
                If pair.Value Is o Then Return pair.Key
            Next
            Return -1
        End Function

        Protected MustOverride Sub HookUp(ByVal o As T)

        ' The designers bracket their set-up with these; the array has nothing to defer.
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class ControlArray(Of T As Control)
        Inherits BaseControlArray(Of T)

        Public Event Click As EventHandler
        Public Event MouseMove As MouseEventHandler
        Public Event MouseUp As MouseEventHandler
        Public Event CheckedChanged As EventHandler

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            MyBase.New(container)
        End Sub

        ''' <summary>
        ''' Only Click, MouseMove, MouseUp and, for radio buttons, CheckedChanged reach this array
        ''' in this stub, unlike the compatibility library, whose arrays also raise their controls'
        ''' other events such as KeyPress or TextChanged with the element as sender.
        ''' </summary>
        Protected Overrides Sub HookUp(ByVal o As T)
            AddHandler o.Click, Sub(s, e) RaiseEvent Click(s, e)
            AddHandler o.MouseMove, Sub(s, e) RaiseEvent MouseMove(s, e)
            AddHandler o.MouseUp, Sub(s, e) RaiseEvent MouseUp(s, e)
            If TypeOf o Is RadioButton Then AddHandler CType(CObj(o), RadioButton).CheckedChanged, Sub(s, e) RaiseEvent CheckedChanged(s, e)
        End Sub
    End Class

    Public Class ButtonArray
        Inherits ControlArray(Of Button)
        Public Sub New(ByVal container As IContainer)
            MyBase.New(container)
        End Sub
    End Class

    Public Class LabelArray
        Inherits ControlArray(Of Label)
        Public Sub New(ByVal container As IContainer)
            MyBase.New(container)
        End Sub
    End Class

    Public Class GroupBoxArray
        Inherits ControlArray(Of GroupBox)
        Public Sub New(ByVal container As IContainer)
            MyBase.New(container)
        End Sub
    End Class

    Public Class PictureBoxArray
        Inherits ControlArray(Of PictureBox)
        Public Sub New(ByVal container As IContainer)
            MyBase.New(container)
        End Sub
    End Class

    Public Class RadioButtonArray
        Inherits ControlArray(Of RadioButton)
        Public Sub New(ByVal container As IContainer)
            MyBase.New(container)
        End Sub
    End Class

    Public Class TextBoxArray
        Inherits ControlArray(Of TextBox)
        Public Sub New(ByVal container As IContainer)
            MyBase.New(container)
        End Sub
    End Class

    Public Class ToolStripMenuItemArray
        Inherits BaseControlArray(Of ToolStripMenuItem)

        Public Event Click As EventHandler

        Public Sub New(ByVal container As IContainer)
            MyBase.New(container)
        End Sub

        Protected Overrides Sub HookUp(ByVal o As ToolStripMenuItem)
            AddHandler o.Click, Sub(s, e) RaiseEvent Click(s, e)
        End Sub
    End Class

End Namespace
