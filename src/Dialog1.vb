''' <summary>
''' Asks the calculator program name before the .FXI file is written. OK and Annuler close it
''' through their DialogResult.
''' </summary>
Public Class Dialog1

End Class
