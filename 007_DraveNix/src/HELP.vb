Imports System.IO

Public Class HELP
    ''' <summary>
    ''' Opens the PDF through its file association. With no PDF viewer registered, Process.Start
    ''' throws and nothing here catches it.
    ''' </summary>
    Private Sub BtnOpenPDF_Click(sender As Object, e As EventArgs) Handles BtnOpenPDF.Click
        ' The file name is relative, so it resolves against the current working directory, which
        ' need not be the program folder.
        Dim Pdffile As Byte() = My.Resources.NewLogOSHENG

        ' Only a missing file gets written. An existing copy is never replaced, so a changed
        ' embedded manual does not reach a disk that already holds this name.
        If Not File.Exists("NewLogOSHENG.pdf") Then
            ' Se il file non esiste, copialo dalla risorsa incorporata
            Using outputStream As New FileStream("NewLogOSHENG.pdf", FileMode.Create)
                ' The Using block closes the file before Process.Start runs, so the viewer never
                ' finds a write handle still open.
                outputStream.Write(Pdffile, 0, Pdffile.Length)
            End Using
        Else
            ' File già esistente nel percorso, non è necessario copiarlo
        End If

        ' Apri il file PDF con l'applicazione predefinita
        Diagnostics.Process.Start("NewLogOSHENG.pdf")
    End Sub

    ''' <summary>
    ''' Same write-once-then-open steps as the English button, under this file name.
    ''' </summary>
    Private Sub BtnOpenPDita_Click(sender As Object, e As EventArgs) Handles BtnOpenPDFita.Click
        Dim Pdffile As Byte() = My.Resources.NewLogOSHITA

        If Not File.Exists("NewLogOSHITA.pdf") Then
            ' Se il file non esiste, copialo dalla risorsa incorporata
            Using outputStream As New FileStream("NewLogOSHITA.pdf", FileMode.Create)
                outputStream.Write(Pdffile, 0, Pdffile.Length)
            End Using
        Else
            ' File già esistente nel percorso, non è necessario copiarlo
        End If

        ' Apri il file PDF con l'applicazione predefinita
        Diagnostics.Process.Start("NewLogOSHITA.pdf")
    End Sub

    Private Sub BtnOpenESP_Click(sender As Object, e As EventArgs) Handles BtnOpenESP.Click
        Dim Pdffile As Byte() = My.Resources.NEWLOGOSHESP

        If Not File.Exists("NewLogOSHESP.pdf") Then
            ' Se il file non esiste, copialo dalla risorsa incorporata
            Using outputStream As New FileStream("NewLogOSHESP.pdf", FileMode.Create)
                outputStream.Write(Pdffile, 0, Pdffile.Length)
            End Using
        Else
            ' File già esistente nel percorso, non è necessario copiarlo
        End If

        ' Apri il file PDF con l'applicazione predefinita
        Diagnostics.Process.Start("NewLogOSHESP.pdf")
    End Sub

    Private Sub BtnOpenDEU_Click(sender As Object, e As EventArgs) Handles BtnOpenDEU.Click
        Dim Pdffile As Byte() = My.Resources.NEWLOGOSHESP

        If Not File.Exists("NewLogOSHDEU.pdf") Then
            ' Se il file non esiste, copialo dalla risorsa incorporata
            Using outputStream As New FileStream("NewLogOSHDEU.pdf", FileMode.Create)
                outputStream.Write(Pdffile, 0, Pdffile.Length)
            End Using
        Else
            ' File già esistente nel percorso, non è necessario copiarlo
        End If

        ' Apri il file PDF con l'applicazione predefinita
        Diagnostics.Process.Start("NewLogOSHDEU.pdf")
    End Sub
    ''' <summary>
    ''' An empty file is created only so the shell has something to open. The stream is disposed at
    ''' once, which leaves the file unlocked for the editor, and existing contents are never
    ''' touched.
    ''' </summary>
    Private Sub BtnRotorText_Click(sender As Object, e As EventArgs) Handles BtnRotorText.Click
        ' ROTORE FILE TXT ENG EDITABILE
        If Not File.Exists("RotorOSH.txt") Then
            ' Se il file non esiste, crealo vuoto
            Using outputStream As New FileStream("RotorOSH.txt", FileMode.Create)

            End Using
        Else
            ' File già esistente nel percorso, non è necessario crearlo
        End If

        ' Apri il file di testo con l'applicazione predefinita
        Diagnostics.Process.Start("RotorOSH.txt")
    End Sub
    Private Sub BtnopenJAP_Click(sender As Object, e As EventArgs) Handles BtnopenJAP.Click

        Dim Pdffile As Byte() = My.Resources.NEWLOGOSHESP

        If Not File.Exists("NewLogOSHJAP.pdf") Then
            ' Se il file non esiste, copialo dalla risorsa incorporata
            Using outputStream As New FileStream("NewLogOSHJAP.pdf", FileMode.Create)
                outputStream.Write(Pdffile, 0, Pdffile.Length)
            End Using
        Else
            ' File già esistente nel percorso, non è necessario copiarlo
        End If

        ' Apri il file PDF con l'applicazione predefinita
        Diagnostics.Process.Start("NewLogOSHJAP.pdf")


    End Sub

    Private Sub BtnOpenINDO_Click(sender As Object, e As EventArgs) Handles BtnOpenINDO.Click
        Dim Pdffile As Byte() = My.Resources.NEWLOGOSHESP

        If Not File.Exists("NewLogOSHIDO.pdf") Then
            ' Se il file non esiste, copialo dalla risorsa incorporata
            Using outputStream As New FileStream("NewLogOSHIDO.pdf", FileMode.Create)
                outputStream.Write(Pdffile, 0, Pdffile.Length)
            End Using
        Else
            ' File già esistente nel percorso, non è necessario copiarlo
        End If

        ' Apri il file PDF con l'applicazione predefinita
        Diagnostics.Process.Start("NewLogOSHIDO.pdf")
    End Sub

    Private Sub NewLogOSHToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NewLogOSHToolStripMenuItem.Click
        Dim SiteURL As String = "https://www.hamlogbook.example/"
        ' On .NET Framework, Process.Start goes through the shell by default, so a URL opens in
        ' the default browser.
        System.Diagnostics.Process.Start(SiteURL)
    End Sub

    ''' <summary>
    ''' Same write-once-then-open steps, under the file name below.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim Pdffile As Byte() = My.Resources.NEWLOGOSHESP

        If Not File.Exists("2022DXCC.pdf") Then
            ' Se il file non esiste, copialo dalla risorsa incorporata
            Using outputStream As New FileStream("2022DXCC.pdf", FileMode.Create)
                outputStream.Write(Pdffile, 0, Pdffile.Length)
            End Using
        Else
            ' File già esistente nel percorso, non è necessario copiarlo
        End If

        ' Apri il file PDF con l'applicazione predefinita
        Diagnostics.Process.Start("2022DXCC.pdf")
    End Sub
End Class
