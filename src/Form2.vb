''' <summary>
''' The Unicode code-charts viewer. Form1 navigates it to sUnicode at start, and the link on the
''' Settings Unicode tab navigates it again and shows it.
''' </summary>
Public Class Form2
End Class
