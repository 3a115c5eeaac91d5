' Placeholder: the class with only the members its callers use, so that the program compiles;
' the issue that writes this screen fills it in here.
Public Class dfrmMeetingStatDetail
    Inherits System.Windows.Forms.Form
    Public curMeetingNo As String = ""
End Class
