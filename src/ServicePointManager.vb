''' <summary>
''' Has no members; inside this namespace it shadows the imported System.Net type.
''' </summary>
Class ServicePointManager

End Class
