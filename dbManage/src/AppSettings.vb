''' <summary>
''' The settings of iCCardCust.config that AppSetting items belong to: a changed item is written back.
''' </summary>
Public Class AppSettings
    Friend Sub Update(ByVal setting As AppSetting)
        frmSqlServerSetup.UpdateKeyVal(setting.Key, setting.Value)
    End Sub
End Class
