' Installs a map for a game found through the registry by copying two files from the tool's own
' folder into the game's free-map folder. Load reads the install directory, ends the program if it
' or any of the three bundled files is missing, and shows the directory in txtPath. Install builds
' its target from txtPath, so Load must run first. The read-me PDF is opened either by its button
' or, if not opened before, after a successful install.
Imports Microsoft.Win32

Public Class frmMain
    ''' <summary>
    ''' Set only by the description button. Install checks it so the PDF is not opened a second
    ''' time.
    ''' </summary>
    Dim BeschreibungGelesen As Boolean = False
    ''' <summary>
    ''' End terminates the whole process at once, without a close sequence.
    ''' </summary>
    Private Sub cmdAbort_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAbort.Click
        End
    End Sub

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Auslesen von installiertem ZenmeTec und dem zugehörigen Pfad
        Dim s2Path, regLocation As String
        regLocation = "HKEY_LOCAL_MACHINE\SOFTWARE\Ubisoft\Funatics\SADK"
        ' A missing value yields String.Empty. A missing key yields Nothing, which VB's string
        ' comparison also treats as equal to "", so both cases reach the exit.
        s2Path = Registry.GetValue(regLocation, "InstallDir", String.Empty)
        If s2Path = "" Then
            MsgBox("Das Spiel konnte auf diesem PC nicht gefunden werden. Bitte lade dir die Map zur manuellen Installation unter www.kartenfreunde.example herunter. Dieses Install-Tool scheint wohl noch etwas buggy zu sein, oder du hast das Spiel wirklich nicht installiert!", MsgBoxStyle.Exclamation, "Spiel nicht gefunden")
            End
        End If
        ' Or evaluates all three checks. The PDF is required here even though the install step
        ' checks only the two map files.
        If Not My.Computer.FileSystem.FileExists(Application.StartupPath & "\MP_Bella_Italia.s2m") Or Not My.Computer.FileSystem.FileExists(Application.StartupPath & "\MP_Bella_Italia.bmp") Or Not My.Computer.FileSystem.FileExists(Application.StartupPath & "\Liesmich_zenmetec.pdf") Then
            MsgBox("Es fehlen Dateien der neuen Map. Die autmatische Installation ist somit nicht möglich! Bitte lade dir von www.kartenfreunde.example die manuelle Installation herunter.", MsgBoxStyle.Critical)
            End
        End If
        txtPath.Text = s2Path


    End Sub


    ''' <summary>
    ''' If either map file has vanished since load, the click silently does nothing.
    ''' </summary>
    Private Sub cmdInstall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdInstall.Click
        'Installieren der Daten
        If My.Computer.FileSystem.FileExists(Application.StartupPath & "\MP_Bella_Italia.s2m") And My.Computer.FileSystem.FileExists(Application.StartupPath & "\MP_Bella_Italia.bmp") Then
            ' The label holds the install dir read at load; the map folder is appended in place
            ' and used as the copy target.
            ' A failed copy puts the install dir back, so a retry appends the map folder once.
            Dim s2Path As String = txtPath.Text
            txtPath.Text = txtPath.Text & "\data\game\maps\Freegamemaps"
            Try
                ' True overwrites an existing copy, so reinstalling replaces the map.
                My.Computer.FileSystem.CopyFile((Application.StartupPath & "\MP_Bella_Italia.s2m"), (txtPath.Text & "\MP_Bella_Italia.s2m"), True)
                My.Computer.FileSystem.CopyFile((Application.StartupPath & "\MP_Bella_Italia.bmp"), (txtPath.Text & "\MP_Bella_Italia.bmp"), True)
            Catch ex As Exception
                txtPath.Text = s2Path
                MsgBox("Die Map konnte nicht installiert werden: " & ex.Message & vbCrLf & vbCrLf & "Beende das Spiel oder starte dieses Install-Tool als Administrator und versuche es noch einmal.", MsgBoxStyle.Critical, "Installation fehlgeschlagen")
                Exit Sub
            End Try
            MsgBox("Bitte denke daran, dass das Spiel neu gestartet werden muss, sonst wird die Karte nicht gelistet!" & vbCrLf & vbCrLf & "In der Kartenauswahl findest du die Karte als MP_Bella_Italia." & vbCrLf & vbCrLf & "Viel Spaß wünscht www.kartenfreunde.example!", MsgBoxStyle.Information, "Erfolgreich Installiert")
            ' When the PDF was not yet opened, it is opened, the form is hidden and the UI thread
            ' sleeps five seconds before End.
            If BeschreibungGelesen = False Then
                System.Diagnostics.Process.Start(Application.StartupPath & "\Liesmich_zenmetec.pdf")
                Me.Hide()
                Threading.Thread.Sleep(5000)
            End If
            End
        End If
    End Sub

    Private Sub lblWWW_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblWWW.LinkClicked
        System.Diagnostics.Process.Start("http://www.kartenfreunde.example")
        'Webseite im Standardbrowser
    End Sub

    Private Sub cmdBeschreibung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBeschreibung.Click
        System.Diagnostics.Process.Start(Application.StartupPath & "\Liesmich_zenmetec.pdf")
        BeschreibungGelesen = True
    End Sub
End Class
