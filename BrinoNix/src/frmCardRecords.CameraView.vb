' Keeps a viewer form (dfrmPhotoAvi) in step with the row selected in the card-records grid. The
' camera command creates or reuses the viewer, sets it up and shows it. It then calls the
' row-change handler directly, so the current record loads at once. Each row change builds a
' multi-line detail text from the current dv row and passes it to the viewer, together with the
' card number and record ID, before calling reload.
Option Explicit On
Imports C1.Win.C1Command
Imports C1.Win.C1TrueDBGrid
Imports System.Data.DataTable
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Drawing.Image
Imports System.Drawing.Imaging
Imports C1.Win.C1List
Imports System.Text
Imports System.Data.OleDb
Partial Public Class frmCardRecords
    Inherits System.Windows.Forms.Form

    Private Sub cmdCameraView_Click(ByVal sender As Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdCameraView.Click
        Try
            ' An instance is reused while it is open. A closed (disposed) one is replaced and told
            ' that this form is its caller.
            If photoAvi Is Nothing OrElse photoAvi.IsDisposed Then
                photoAvi = New dfrmPhotoAvi
                photoAvi.frmCaller = Me
            End If
            photoAvi.btnEnd.Visible = False
            photoAvi.btnFirst.Visible = False
            photoAvi.bWatching = False
            photoAvi.btnFullVideo.Text = resStr.GetString("StrZoomInOut")
            photoAvi.MaximizeBox = False
            ' The height is cut to GroupBox2's height, so only that part of the viewer shows.
            photoAvi.Size = New Size(photoAvi.Size.Width, photoAvi.GroupBox2.Height)
            photoAvi.StartPosition = FormStartPosition.CenterParent
            photoAvi.Show()
            photoAvi.TopMost = True
            ' Passing Nothing is fine here because the handler never reads sender or e.
            C1TDBMain_RowColChange(Nothing, Nothing)

        Catch ex As Exception
            ' Failures are logged and not rethrown, so the form stays usable.
            wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub C1TDBMain_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1TDBMain.DoubleClick
        If cmdCameraView.Visible Then
            ' Opens the viewer only when none is open. An open viewer already follows row changes.
            If photoAvi Is Nothing OrElse photoAvi.IsDisposed Then
                cmdCameraView.PerformClick()
            End If
        End If
    End Sub

    Private Sub TimerStartSlow_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerStartSlow.Tick
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
    End Sub

    Private Sub clbReader_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles clbReader.SelectedIndexChanged

    End Sub

    Private Sub cbof_ConsumerName_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbof_ConsumerName.SelectedIndexChanged

    End Sub

    Private Sub C1TDBMain_RowColChange(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.RowColChangeEventArgs) Handles C1TDBMain.RowColChange
        Dim detailStr As String
        ' A negative Row means no row is selected, so there is nothing to show.
        If C1TDBMain.Row < 0 Then
            Exit Sub
        End If
        If photoAvi Is Nothing Then
            Exit Sub
        End If
        ' Clearing the reference makes later row changes stop at the Nothing check.
        If photoAvi.IsDisposed Then
            photoAvi = Nothing
            Exit Sub
        End If
        Dim recNumber As Integer = 0
        ' dv is indexed by the CM position, not by the grid's Row value.
        recNumber = CM.Position

        detailStr = ""
        ' A card number of 99 or less gets three lines: address, event (the consumer name in
        ' brackets) and read date. A larger number, such as 12345, gets six lines. Each line is a
        ' label, a tab (Chr(9)) and a value, and lines are joined with CRLF.
        If dv(recNumber).Item("f_CardNO") <= 99 Then
            detailStr = ""
            detailStr &= resStr.GetString("strAddress") & ":" & Chr(9) & dv(recNumber).Item("f_ReaderName")
            detailStr += Chr(13) & Chr(10)

            detailStr &= resStr.GetString("strEvent") & ":" & Chr(9) & "[" & dv(recNumber).Item("f_ConsumerName") & "]"

            detailStr += Chr(13) & Chr(10)
            detailStr &= resStr.GetString("strReadDate") & ":" & Chr(9) & dv(recNumber).Item("f_ReadDate")
        Else
            detailStr &= resStr.GetString("strAddress") & ":" & Chr(9) & dv(recNumber).Item("f_ReaderName")
            detailStr += Chr(13) & Chr(10)
            detailStr &= resStr.GetString("strCardNo") & ":" & Chr(9) & dv(recNumber).Item("f_CardNo")
            detailStr += Chr(13) & Chr(10)
            detailStr &= resStr.GetString("strName") & ":" & Chr(9) & dv(recNumber).Item("f_ConsumerName")
            detailStr += Chr(13) & Chr(10)
            detailStr &= resStr.GetString("strGroup") & ":" & Chr(9) & dv(recNumber).Item("f_GroupName")
            detailStr += Chr(13) & Chr(10)
            detailStr &= resStr.GetString("strEvent") & ":" & Chr(9) & dv(recNumber).Item("f_WarnType")
            detailStr += Chr(13) & Chr(10)
            detailStr &= resStr.GetString("strReadDate") & ":" & Chr(9) & dv(recNumber).Item("f_ReadDate")

        End If

        ' All the viewer fields are set before reload(), so the reload uses the new record. The
        ' record ID serves as both the file name and the label text.
        photoAvi.newCardNo = CStr(dv(recNumber).Item("f_CardNO"))

        photoAvi.fileName = CStr(dv(recNumber).Item("f_CardRecordID"))
        photoAvi.newCardInfo = detailStr
        photoAvi.lblCount.Text = CStr(dv(recNumber).Item("f_CardRecordID"))
        photoAvi.reload()

    End Sub

    Public Delegate Sub LoadDataCompleteHandler_Invoker(ByVal bSuccess As Boolean, ByVal strDesc As String)

End Class
