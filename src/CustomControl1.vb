''' <summary>
''' An empty class with no members, visible only within this assembly.
''' </summary>
Friend Class CustomControl1

End Class
