''' <summary>
''' The dialog shown when "come on fhqwhgads" is typed; its OK button closes it.
''' </summary>
Public Class Dialog3
End Class
