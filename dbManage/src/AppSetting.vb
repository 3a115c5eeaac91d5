''' <summary>
''' Holds one key/value pair and, when it belongs to an AppSettings parent, passes itself to the
''' parent's Update after every change to Key or Value. The public constructors leave the parent as
''' Nothing, so only the Friend constructor can attach one, and construction itself never calls
''' Update.
''' </summary>
Public Class AppSetting
  Private mParent As AppSettings
  Private mstrKey As String
  Private mstrValue As String

  Public Property Key As String
    Get
      Return mstrKey
    End Get
    Set
      mstrKey = value
      UpdateParent()
    End Set
  End Property
  Public Property Value As String
    Get
      Return mstrValue
    End Get
    Set
      mstrValue = value
      UpdateParent()
    End Set
  End Property

  Private Sub UpdateParent()
    If Not mParent Is Nothing Then
      mParent.Update (Me)
    End If
  End Sub
  

  Public Sub New ()
    Me.New (String.Empty, String.Empty)
  End Sub

  Public Sub New(Key As String, Value As String)
    Me.New (Key, Value, Nothing)
  End Sub

  Friend Sub New(Key As String, Value As String, Parent As AppSettings)
    mstrKey = Key
    mstrValue = Value
    mParent = Parent
  End Sub
End Class
