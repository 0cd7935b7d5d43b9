''' <summary>
''' Label of the collection tool. SYSTools sets its Text on the UI thread (the unpacking loop
''' runs there and calls Application.DoEvents), so the plain Label behaviour is all it needs.
''' </summary>
Public Class MyLabel
    Inherits Label
End Class
