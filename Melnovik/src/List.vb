''' <summary>
''' Generic over three type parameters, yet declares no members or behavior.
''' </summary>
Class List(Of valType, textType, itemType)
End Class
