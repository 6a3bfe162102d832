''' <summary>
''' Opened from the "Display Information" menu of ConfigurationsOSH: lists the files the program
''' keeps its settings and log in, and the station the settings make active.
''' </summary>
Public Class DisplayInformation

    Private Sub DisplayInformation_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        TxtInformation.Text = "Program        : " & Application.ProductName & " " & Application.ProductVersion & vbCrLf &
            "Folder         : " & Application.StartupPath & vbCrLf &
            "Settings file  : " & Module1.iniFileName & vbCrLf &
            "Log database   : " & Replace(DbModule.dbPath, ";", "") & vbCrLf &
            "Active station : " & GetSettings("ActiveID", "") & vbCrLf &
            "Call / locator : " & Module1.MyCall & " / " & Module1.MyLocator & vbCrLf &
            "Latitude/Long. : " & Format(Module1.MyLatitude, "0.0000") & " / " & Format(Module1.MyLongitude, "0.0000")
        TxtInformation.SelectionStart = 0
    End Sub

End Class
