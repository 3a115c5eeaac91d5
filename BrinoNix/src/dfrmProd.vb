Option Explicit On 

Public Class dfrmProd

   Public Sub New()
      InitializeComponent()
   End Sub

   Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
      ' Shows the PC clock as year-month-day, two spaces, then 24-hour time, refreshed on each
      ' tick.
      lblPCTime.Text = Format(Now(), "yyyy-MM-dd  HH:mm:ss")
   End Sub

   Private Sub optAutoSearch_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optAutoSearch.CheckedChanged
      ' Exactly one of the two group boxes is visible at a time, GroupBox1 when auto-search is
      ' checked.
      GroupBox1.Visible = optAutoSearch.Checked
      GroupBox2.Visible = Not optAutoSearch.Checked
   End Sub

   Private Sub optFormat_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optFormat.CheckedChanged
      ' Reads optAutoSearch rather than optFormat, so both handlers apply the same visibility
      ' rule.
      GroupBox1.Visible = optAutoSearch.Checked
      GroupBox2.Visible = Not optAutoSearch.Checked
   End Sub
End Class
