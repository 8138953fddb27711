' Lets the user pick a new data folder by walking three lists: drives, the folders at a drive's
' root, and that folder's subfolders. The chosen path builds up in TextBox2, and a name typed in
' TextBox3 can extend it. Confirming with Spunta stores that path in percorso, removes the address
' file under CartellaOrig, creates the folder if needed and runs the shared folder, icon and
' database checks before showing the main screen. The active user is parked in UserAttuale while
' the form is open, and only cancelling with Command1 puts it back.
Imports System
Imports System.Windows.Forms
Imports System.IO
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.Drawing
Public Class CambiaIndirizzo
    ''' <summary>
    ''' Untyped holder for the user who was active when the form opened.
    ''' </summary>
    Dim UserAttuale
    Private Sub CambiaIndirizzo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Width = 564
        Me.Height = 521
        Me.Location = New Point(250, 20)
        UserAttuale = AttivoUser
        ' While the address changes, the user is cleared and the main screen's user fields are
        ' emptied; Command1 restores the saved user.
        AttivoUser = ""
        ELSAVO.Paginiz.Label90.Text = AttivoUser
        ELSAVO.Paginiz.TextBox15.Text = ""
        ELSAVO.Paginiz.TextBox16.Text = ""
        Leggi_Disco()
    End Sub
    Public Sub Leggi_Disco()
        Label3.Text = "Scegli l'indirizzo dell'archivio  "
        ' TextBox1 shows the current address, while TextBox2 receives the new one.
        TextBox1.Text = percorso
        Dim drive As IO.DriveInfo
        For Each drive In IO.DriveInfo.GetDrives()
            DriveList.Items.Add(drive)
        Next
    End Sub
    Private Sub DriveList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DriveList.SelectedIndexChanged
        FoldersList.Items.Clear()

        Dim Drive As IO.DriveInfo
        Dim dir As IO.DirectoryInfo
        Try
            Drive = DriveList.SelectedItem
            ' A drive's text is its root name, e.g. "C:\", so choosing only a drive leaves that
            ' root as the new path.
            Disco = Drive.ToString
            TextBox2.Text = Drive.ToString
            For Each dir In Drive.RootDirectory.GetDirectories()
                FoldersList.Items.Add(dir)
            Next
        Catch ex As Exception
            MsgBox("")
        End Try
    End Sub
    Private Sub FoldersList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FoldersList.SelectedIndexChanged
        ListBox1.Items.Clear()
        Dim dir As IO.DirectoryInfo
        Dim Cartsotto As IO.DirectoryInfo
        dir = FoldersList.SelectedItem
        If dir Is Nothing Then
            Exit Sub
        End If
        ' The folder's full path plus "\", e.g. "C:\Dati\" (under Mono "/elsavo\").
        CartNuova = dir.FullName + "\"
        TextBox2.Text = dir.FullName + "\"
        ' A folder the user may not read throws, as a drive that is not ready does above.
        Try
            For Each Cartsotto In dir.GetDirectories()

                ListBox1.Items.Add(Cartsotto)
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        Dim sott As Object
        sott = ListBox1.SelectedItem
        If sott Is Nothing Then
            Exit Sub
        End If
        ' Name is read late-bound from the picked DirectoryInfo; with CartNuova "C:\Dati\" and
        ' subfolder "Elsa" the path becomes "C:\Dati\Elsa\".
        Cart1Nuova = CartNuova + sott.Name + "\"
        TextBox2.Text = CartNuova + sott.Name + "\"
    End Sub

    Private Sub Command1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command1.Click
        ELSAVO.Paginiz.Show()
        AttivoUser = UserAttuale
        ELSAVO.Paginiz.Label90.Text = AttivoUser
        Me.Close()
    End Sub

    Private Sub Spunta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Spunta.Click
        If TextBox2.Text = "" Then
            MsgBox(" NON E' STATO SCELTO NESSUN NUOVO PERCORSO ", MsgBoxStyle.Exclamation, "CAMBIO PERCORSO")
            Exit Sub
        End If
        ' Whatever TextBox2 holds, typed or built from the lists, becomes the path, and it is
        ' created below if it does not exist.
        percorso = TextBox2.Text

        FILE = "\indirizzo_dati.txt"
        ' The address file is the one the start read (CartellaOrig, set by ControlloIndirizzoDati).
        fullPath = CartellaOrig & FILE
        ' A missing address file is reported but does not stop the change.
        If Not IO.File.Exists(fullPath) Then
            MessageBox.Show("Il fiale non esiste!")
        Else
            IO.File.Delete(fullPath)
        End If

        If Not IO.Directory.Exists(percorso) Then
            MkDir(percorso)
        End If

        cartella1 = percorso & "\Archivio\"
        Cartella = percorso & "\"

        provenienza = "CAMBIOINDI"
        ' This is read before controllacartelle runs, so CreaCartelle runs only for a folder that
        ' already had an archive folder.
        Dim esisteArchivio As Boolean = Directory.Exists(percorso & "\archivio\")
        controllacartelle()
        If esisteArchivio Then CreaCartelle()
        ELSAVO.Paginiz.Memorizza_Cartelle()
        ELSAVO.Paginiz.Legge_Icone()
        controlloDBdati()
        verifica_personaliz()
        ' Azione is tested after the calls above; on either value the menus are hidden and, among
        ' these controls, only ACCESSO and PannelloEventi stay visible, since the user cleared at
        ' load is not restored on this path.
        If Azione = "CAMBIOINDI" Or Azione = "PERSONALIZZA" Then

            ELSAVO.Paginiz.MenuContabilita.Visible = False
            ELSAVO.Paginiz.MenuSoci.Visible = False
            ELSAVO.Paginiz.MenuUtilita.Visible = False
            ELSAVO.Paginiz.MenuDocumenti.Visible = False
            ELSAVO.Paginiz.ACCESSOPRIMO.Visible = False
            ELSAVO.Paginiz.AccessoMod.Visible = False
            ELSAVO.Paginiz.ACCESSO.Visible = True
            ELSAVO.Paginiz.PannelloEventi.Visible = True

        End If
        ' A new folder asks for the centre's data first: the main screen is shown when Personaliz closes.
        If Azione = "PERSONALIZZA" Then
            Exit Sub
        End If
        ELSAVO.Paginiz.Show()
        Me.Hide()
    End Sub

    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged

    End Sub

    ''' <summary>
    ''' With TextBox2 "C:\Dati\" and TextBox3 "Nuovo", leaving the box gives "C:\Dati\Nuovo", with
    ''' no separator added after the name.
    ''' </summary>
    Private Sub TextBox3_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox3.Validated
        If TextBox3.Text = "" Or Not TextBox3.Modified Then
            Exit Sub
        End If
        ' Only a name typed since the box was last left is appended, so leaving it again does not
        ' add it twice.
        TextBox3.Modified = False
        TextBox2.Text = TextBox2.Text + TextBox3.Text
    End Sub

   
End Class
