Imports System.IO
Imports System.Resources

''' <summary>
''' Shows the picture of a swipe record with its details: the picture captured for it (named by
''' the record ID under gPath4PhotoAvi), or else the photo of the card holder (named by the card
''' number under gPath4Photo). The caller sets fileName, newCardNo, newCardInfo and lblCount, then
''' calls reload. btnFirst and btnEnd show the oldest and the newest captured picture.
''' </summary>
Public Class dfrmPhotoAvi
    Dim resStr As ResourceManager

    Public frmCaller As Form
    Public bWatching As Boolean = True
    ''' <summary>The record ID, which names the captured picture or video.</summary>
    Public fileName As String = ""
    Public newCardNo As String = ""
    Public newCardInfo As String = ""

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        resStr = New ResourceManager("BrinoNix." + Me.Name + "Str", System.Reflection.Assembly.GetExecutingAssembly())
        resStr.IgnoreCase = True
    End Sub

    ''' <summary>Shows the picture and the details of the record the fields name.</summary>
    Public Sub reload()
        txtInfo.Text = newCardInfo
        Dim picture As String = findPicture()
        If picture = "" AndAlso FileIsExisted(gPath4PhotoAvi & fileName & ".avi") Then
            txtInfo.Text &= vbCrLf & resStr.GetString("strVideo") & ":" & Chr(9) & gPath4PhotoAvi & fileName & ".avi"
        End If
        showPicture(picture)
    End Sub

    ' The captured picture as the grid of swipe records looks for it, else the card holder's photo,
    ' whose name may be the card number padded with zeros up to 10 digits.
    Private Function findPicture() As String
        For Each ext As String In New String() {".jpg", ".bmp"}
            If FileIsExisted(gPath4PhotoAvi & fileName & ext) Then Return gPath4PhotoAvi & fileName & ext
        Next
        If IsNumeric(newCardNo) Then
            Dim cardNo As String = CLng(newCardNo).ToString
            For j As Integer = cardNo.Length To 10
                For Each ext As String In New String() {".jpg", ".bmp"}
                    If FileIsExisted(gPath4Photo & cardNo.PadLeft(j, "0"c) & ext) Then Return gPath4Photo & cardNo.PadLeft(j, "0"c) & ext
                Next
            Next
        End If
        Return ""
    End Function

    ' The file is read at once, so that it is not held open and old pictures can be deleted.
    Private Sub showPicture(ByVal picture As String)
        If PictureBox1.Image IsNot Nothing Then
            PictureBox1.Image.Dispose()
            PictureBox1.Image = Nothing
        End If
        If picture = "" Then Return
        Try
            Using ms As New MemoryStream(File.ReadAllBytes(picture))
                PictureBox1.Image = New Bitmap(Image.FromStream(ms))
            End Using
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    ' Shows the oldest (first) or the newest captured picture.
    Private Sub showCaptured(ByVal newest As Boolean)
        Try
            Dim found As FileInfo = Nothing
            For Each fi As FileInfo In New DirectoryInfo(gPath4PhotoAvi).GetFiles("*.jpg")
                If found Is Nothing OrElse (fi.LastWriteTime > found.LastWriteTime) = newest Then found = fi
            Next
            If found Is Nothing Then Return
            fileName = Path.GetFileNameWithoutExtension(found.Name)
            newCardNo = ""
            newCardInfo = ""
            lblCount.Text = fileName
            reload()
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub btnFirst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFirst.Click
        showCaptured(False)
    End Sub

    Private Sub btnEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnd.Click
        showCaptured(True)
    End Sub

    ' Switches between the whole picture and its middle at full size.
    Private Sub btnFullVideo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFullVideo.Click
        If PictureBox1.SizeMode = PictureBoxSizeMode.Zoom Then
            PictureBox1.SizeMode = PictureBoxSizeMode.CenterImage
        Else
            PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
        End If
    End Sub

    Private Sub dfrmPhotoAvi_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        replaceStr4Control(Me, True)
    End Sub
End Class
