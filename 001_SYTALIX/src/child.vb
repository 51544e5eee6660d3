''' <summary>
''' Declares, with no members in this block, a class accessible only within its assembly.
''' </summary>
Friend Class child
End Class
