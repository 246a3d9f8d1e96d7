' Stand-in for the control arrays of the VB6 compatibility library
' (Microsoft.VisualBasic.Compatibility.VB6), which is not to be had here. It holds only what the
' program calls: each control is kept under its index, and its events are raised again by the
' array with the single control as sender, so that GetIndex(sender) gives its slot.

Imports System.ComponentModel

Namespace Global.Microsoft.VisualBasic.Compatibility.VB6

    Public MustInherit Class ControlArray(Of T As Control)
        Inherits Component
        Implements ISupportInitialize

        Private ReadOnly controls As New Dictionary(Of Short, T)

        Protected Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        Public Sub SetIndex(ByVal ctl As T, ByVal index As Short)
            controls(index) = ctl
            HookUpEvents(ctl)
        End Sub

        Public Function GetIndex(ByVal ctl As T) As Short
            For Each pair As KeyValuePair(Of Short, T) In controls
                If pair.Value Is ctl Then Return pair.Key
            Next
            Return -1
        End Function

        Default Public ReadOnly Property Item(ByVal index As Short) As T
            Get
                Return controls(index)
            End Get
        End Property

        Protected MustOverride Sub HookUpEvents(ByVal ctl As T)

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class ComboBoxArray
        Inherits ControlArray(Of ComboBox)

        Public Event SelectedIndexChanged As EventHandler

        Public Sub New(ByVal container As IContainer)
            MyBase.New(container)
        End Sub

        Protected Overrides Sub HookUpEvents(ByVal ctl As ComboBox)
            AddHandler ctl.SelectedIndexChanged, Sub(sender, e) RaiseEvent SelectedIndexChanged(sender, e)
        End Sub
    End Class

    Public Class ListBoxArray
        Inherits ControlArray(Of ListBox)

        Public Event SelectedIndexChanged As EventHandler
        Public Event MouseMove As MouseEventHandler

        Public Sub New(ByVal container As IContainer)
            MyBase.New(container)
        End Sub

        Protected Overrides Sub HookUpEvents(ByVal ctl As ListBox)
            AddHandler ctl.SelectedIndexChanged, Sub(sender, e) RaiseEvent SelectedIndexChanged(sender, e)
            AddHandler ctl.MouseMove, Sub(sender, e) RaiseEvent MouseMove(sender, e)
        End Sub
    End Class
End Namespace
