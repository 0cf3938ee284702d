Imports System.Management

Partial Friend NotInheritable Class ManagementObjectWrapper
    ''' <summary>
    ''' The WMI TcpipNetbiosOptions values; a missing value reads as NullValue.
    ''' </summary>
    Friend Enum TcpipNetbiosOption
        EnableNetbiosViaDhcp = 0
        EnableNetbios = 1
        DisableNetbios = 2
        NullValue = 10
    End Enum

    ''' <summary>
    ''' A query result whose objects come out wrapped.
    ''' </summary>
    Friend NotInheritable Class ManagementObjectWrapperCollection
        Implements IEnumerable
        Private ReadOnly _objects As ManagementObjectCollection
        Friend Sub New(ByVal objects As ManagementObjectCollection)
            _objects = objects
        End Sub
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return _objects.Cast(Of ManagementObject)().Select(Function(o) New ManagementObjectWrapper(o)).GetEnumerator()
        End Function
    End Class
End Class
