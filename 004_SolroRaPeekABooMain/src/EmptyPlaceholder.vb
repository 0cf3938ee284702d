''' <summary>
''' Declares a sealed class with no members, so its instances carry no data.
''' </summary>
Friend NotInheritable Class EmptyPlaceholder
End Class
