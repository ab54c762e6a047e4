''' <summary>
''' The designer partial builds the window; it holds no code of its own.
''' </summary>
Public Class about_form

End Class
