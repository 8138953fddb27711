''' <summary>
''' Lets the user walk from a drive to a folder, a subfolder and an image file, preview that file,
''' and install it as one of eight logo or menu images. Selection flows from DriveList to
''' FoldersList to ListBox1 to FilesList, with the shared dir, SotDir and TextBox1.Text carrying the
''' current path forward, so each list fills only after the one before it. Clicking one of the eight
''' option check boxes unchecks the other seven and loads the file named in TextBox1 into previews.
''' For most options it then calls copia, which copies the file into cartelloghi under that option's
''' fixed name and refreshes images on Paginiz.
''' </summary>
Public Class CaricaLoghi

    ''' <summary>
    ''' Untyped fields, so each holds an Object; handlers store separately loaded Image instances
    ''' here: loghi1 for Gest_LogoB, loghi2 to loghi5 for Gest_Logo1 to Gest_Logo4, loghi6 for Logo1
    ''' and loghi7 for Logo2.
    ''' </summary>
    Public loghi1, loghi2, loghi3, loghi4, loghi5, loghi6, loghi7, loghi8, loghi9
    ''' <summary>
    ''' Folder whose files trovafile lists: FoldersList sets it to the top-level folder and ListBox1
    ''' replaces it with the subfolder, so what it points at depends on which list was clicked last.
    ''' </summary>
    Public dir As System.IO.DirectoryInfo
    ''' <summary>
    ''' Also untyped Object fields; Estens is a GetFiles pattern for trovafile but copia overwrites
    ''' it with a bare extension, SotDir is the chosen subfolder path with a trailing separator, and
    ''' copia stores its source path in Icona and its destination path in filedachiude.
    ''' </summary>
    Public MESSAGGIO, Estens, SotDir, SceltaCartella, CartDest, CartOrig, Icona, filedachiude
    ''' <summary>
    ''' Setting CheckBox1.Checked in code does not raise its Click handler, so it only makes *.jpg
    ''' the starting filter without listing anything.
    ''' </summary>
    Private Sub CaricaLoghi_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Width = 580
        Me.Height = 700
        Me.Location = New Point(250, 20)
        ' Get all local drives.
        For Each drive As System.IO.DriveInfo In System.IO.DriveInfo.GetDrives()
            DriveList.Items.Add(drive) ' Note that objects are added, not strings.
        Next drive
        CheckBox1.Checked = True
    End Sub
    Private Sub DriveList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DriveList.SelectedIndexChanged
        ' Clear the folders list.
        FoldersList.Items.Clear()
        ' Get all folders in a drive.
        Try
            Dim drive As System.IO.DriveInfo = DirectCast(DriveList.SelectedItem, System.IO.DriveInfo)
            ' DriveInfo.ToString returns the drive name including its root separator, e.g. "C:\",
            ' so Disco already ends in a separator and FoldersList can append a folder name
            ' straight after it.
            Disco = drive.ToString
            TextBox1.Text = drive.ToString
            ' Listing a drive that is not ready throws and lands in the Catch; folders added
            ' before the failure stay in FoldersList.
            For Each directory As System.IO.DirectoryInfo In drive.RootDirectory.GetDirectories()
                FoldersList.Items.Add(directory)
            Next directory
        Catch ex As Exception
            ' Only a message box is shown; ListBox1 and FilesList are not cleared when the drive
            ' changes.
            MsgBox("")
        End Try

    End Sub

    Private Sub FoldersList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FoldersList.SelectedIndexChanged
        ' Worked example: with Disco "C:\" and folder Loghi, CartNuova becomes "C:\Loghi\" while
        ' TextBox1 shows "C:\Loghi" without the separator.
        dir = DirectCast(FoldersList.SelectedItem, System.IO.DirectoryInfo)
        ' The trailing separator lets the subfolder name be appended directly (GDI+ under Mono maps no "\").
        CartNuova = Disco & dir.Name & IO.Path.DirectorySeparatorChar
        TextBox1.Text = Disco & dir.Name
        ' FilesList is not cleared here, so files from an earlier subfolder stay listed until a
        ' subfolder of the new folder is picked.
        ListBox1.Items.Clear()
        For Each dir1 As System.IO.DirectoryInfo In dir.GetDirectories()
            ListBox1.Items.Add(dir1)
        Next dir1
    End Sub
    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        FilesList.Items.Clear()
        dir = DirectCast(ListBox1.SelectedItem, System.IO.DirectoryInfo)
        ' Continuing the example, subfolder Ditta gives SotDir "C:\Loghi\Ditta\", the prefix
        ' FilesList later joins with the file name.
        SotDir = CartNuova & dir.Name & IO.Path.DirectorySeparatorChar
        TextBox1.Text = SotDir
        trovafile()
    End Sub
    ''' <summary>
    ''' Appends to FilesList without clearing it, so every caller empties the list first.
    ''' </summary>
    Sub trovafile()
        If CheckBox1.Checked = False And CheckBox2.Checked = False And CheckBox3.Checked = False Then
            Exit Sub
        End If
        ' With no folder chosen yet there is nothing to list.
        If dir Is Nothing Then Exit Sub
        ' If more than one filter box were checked the later test wins, so *.* beats *.bmp, which
        ' beats *.jpg.
        If CheckBox1.Checked = True Then
            Estens = "*.jpg"
        End If
        If CheckBox2.Checked = True Then
            Estens = "*.bmp"
        End If
        If CheckBox3.Checked = True Then
            Estens = "*.*"
        End If
        ' Items are FileInfo objects, which lets FilesList_SelectedIndexChanged read Name off the
        ' selected item.
        For Each dir2 As System.IO.FileInfo In dir.GetFiles(Estens)
            FilesList.Items.Add(dir2)
        Next dir2
    End Sub
    ''' <summary>
    ''' The three filter boxes act as radio buttons: checking one unchecks the other two, re-enables
    ''' Command1 and relists the current dir; unchecking the active box does nothing and leaves the
    ''' old list in place.
    ''' </summary>
    Private Sub CheckBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox1.Click
        If CheckBox1.Checked = True Then
            CheckBox2.Checked = False
            CheckBox3.Checked = False
            Command1.Enabled = True
            Estens = "*.jpg"
            FilesList.Items.Clear()
            trovafile()
        Else
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as CheckBox1_Click, with the *.bmp filter.
    ''' </summary>
    Private Sub CheckBox2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox2.Click
        If CheckBox2.Checked = True Then
            CheckBox1.Checked = False
            CheckBox3.Checked = False
            Command1.Enabled = True
            Estens = "*.bmp"
            FilesList.Items.Clear()
            trovafile()
        Else
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Same pattern as CheckBox1_Click, with the *.* filter that lists every file.
    ''' </summary>
    Private Sub CheckBox3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox3.Click
        If CheckBox3.Checked = True Then
            CheckBox1.Checked = False
            CheckBox2.Checked = False
            Command1.Enabled = True
            Estens = "*.*"
            FilesList.Items.Clear()
            trovafile()
        Else
            Exit Sub
        End If
    End Sub
    Private Sub FilesList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FilesList.SelectedIndexChanged
        ' Under Mono, emptying the list raises this event with nothing selected.
        If FilesList.SelectedIndex < 0 Then Exit Sub
        ' SelectedItem is read late-bound as a FileInfo; FILE keeps only the bare name, which
        ' Label8 shows later.
        FILE = FilesList.SelectedItem.Name

        ' The full path is rebuilt from SotDir rather than taken from the FileInfo, and TextBox1
        ' then holds the source path that every option handler and copia read.
        TextBox1.Text = SotDir.ToString & FILE
        ' Image.FromFile keeps the source file open for as long as the returned Image lives.
        Image1.Image = Image.FromFile(Trim(TextBox1.Text))
    End Sub
    ''' <summary>
    ''' Unchecking the other seven options leaves exactly one set when copia runs, which copia
    ''' relies on to pick a single destination name.
    ''' </summary>
    Private Sub Logo1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Logo1.Click
        If Logo1.Checked = True Then
            Immag_EVE.Checked = False
            Gest_LogoB.Checked = False
            Gest_Logo1.Checked = False
            Gest_Logo2.Checked = False
            Gest_Logo4.Checked = False
            Gest_Logo3.Checked = False
            Logo2.Checked = False
            ' Any error from here, such as an unreadable image, jumps to L0 and skips the
            ' remaining steps, including copia.
            On Error GoTo L0
            Command1.Enabled = True
            Loghi.Text = ""
            Icona = ""
            ' LogS and loghi6 each get their own Image loaded from the same file, so they do not
            ' share an object.
            LogS.Image = Image.FromFile(Trim(TextBox1.Text))
            loghi6 = Image.FromFile(Trim(TextBox1.Text))
            Label8.Text = FILE

            copia()

L0:
        Else
            Exit Sub
        End If
    End Sub


    ''' <summary>
    ''' Same layout as Logo1_Click but preview only: the image goes to Image1, loghi2 and
    ''' PictureBox2, the last two sharing one Image object, and copia is not called.
    ''' </summary>
    Private Sub Gest_Logo1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Gest_Logo1.Click
        If Gest_Logo1.Checked = True Then
            Immag_EVE.Checked = False
            Gest_LogoB.Checked = False
            Gest_Logo2.Checked = False
            Gest_Logo3.Checked = False
            Gest_Logo4.Checked = False
            Logo1.Checked = False
            Logo2.Checked = False
            On Error GoTo L0
            Command1.Enabled = True
            Loghi.Text = "Immaggine Menu Contabilità"
            Icona = ""
            Image1.Image = Image.FromFile(Trim(TextBox1.Text))
            loghi2 = Image.FromFile(Trim(TextBox1.Text))
            PictureBox2.Image = loghi2
            PictureBox2.Visible = True
        Else
            Exit Sub
        End If
L0:
    End Sub

    ''' <summary>
    ''' Mirror of Logo1_Click for the second logo: preview in LogD, a separate Image in loghi7, then
    ''' copia.
    ''' </summary>
    Private Sub Logo2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Logo2.Click
        If Logo2.Checked = True Then
            Immag_EVE.Checked = False
            Gest_LogoB.Checked = False
            Gest_Logo1.Checked = False
            Gest_Logo2.Checked = False
            Gest_Logo4.Checked = False
            Gest_Logo3.Checked = False
            Logo1.Checked = False
            On Error GoTo L0
            Command1.Enabled = True
            Loghi.Text = ""
            Icona = ""
            LogD.Image = Image.FromFile(Trim(TextBox1.Text))
            loghi7 = Image.FromFile(Trim(TextBox1.Text))
            Label8.Text = FILE

            copia()
        Else
            Exit Sub
        End If
L0:
    End Sub
    ''' <summary>
    ''' Unlike the menu handlers, PictureBox1 receives its own third Image instead of sharing
    ''' loghi1, and copia follows.
    ''' </summary>
    Private Sub Gest_LogoB_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Gest_LogoB.Click
        If Gest_LogoB.Checked = True Then
            Immag_EVE.Checked = False
            Gest_Logo1.Checked = False
            Gest_Logo2.Checked = False
            Gest_Logo3.Checked = False
            Gest_Logo4.Checked = False
            Logo1.Checked = False
            Logo2.Checked = False

            On Error GoTo L0
            Command1.Enabled = True
            Loghi.Text = "Immaggine Base dei Menu "
            Icona = ""
            Image1.Image = Image.FromFile(Trim(TextBox1.Text))
            loghi1 = Image.FromFile(Trim(TextBox1.Text))
            PictureBox1.Image = Image.FromFile(Trim(TextBox1.Text))
            PictureBox1.Visible = True
            copia()
        Else
            Exit Sub
        End If
L0:
    End Sub
    ''' <summary>
    ''' Preview only, like Gest_Logo1_Click; it also leaves Icona unchanged and does not call copia.
    ''' </summary>
    Private Sub Gest_Logo2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Gest_Logo2.Click
        If Gest_Logo2.Checked = True Then
            Immag_EVE.Checked = False
            Gest_LogoB.Checked = False
            Gest_Logo1.Checked = False
            Gest_Logo3.Checked = False
            Gest_Logo4.Checked = False
            Logo1.Checked = False
            Logo2.Checked = False
            On Error GoTo L0
            Command1.Enabled = True
            Loghi.Text = "Immaggine Menu Soci"
            Image1.Image = Image.FromFile(Trim(TextBox1.Text))
            loghi3 = Image.FromFile(Trim(TextBox1.Text))
            PictureBox3.Image = loghi3
            PictureBox3.Visible = True
        Else
            Exit Sub
        End If
L0:
    End Sub

    ''' <summary>
    ''' Like Gest_Logo1_Click but followed by copia, which stores the file as IconaBase3.
    ''' </summary>
    Private Sub Gest_Logo3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Gest_Logo3.Click
        If Gest_Logo3.Checked = True Then
            Immag_EVE.Checked = False
            Gest_LogoB.Checked = False
            Gest_Logo1.Checked = False
            Gest_Logo2.Checked = False
            Gest_Logo4.Checked = False
            Logo1.Checked = False
            Logo2.Checked = False

            On Error GoTo L0
            Command1.Enabled = True
            Loghi.Text = "Immaggine Menu Utilità"
            Icona = ""
            Image1.Image = Image.FromFile(Trim(TextBox1.Text))
            loghi4 = Image.FromFile(Trim(TextBox1.Text))
            PictureBox4.Image = loghi4
            PictureBox4.Visible = True
            copia()
        Else
            Exit Sub
        End If
L0:
    End Sub

    ''' <summary>
    ''' Like Gest_Logo3_Click for the fourth menu image, stored by copia as IconaBase4.
    ''' </summary>
    Private Sub Gest_Logo4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Gest_Logo4.Click
        If Gest_Logo4.Checked = True Then
            Immag_EVE.Checked = False
            Gest_LogoB.Checked = False
            Gest_Logo2.Checked = False
            Gest_Logo3.Checked = False
            Gest_Logo1.Checked = False
            Logo1.Checked = False
            Logo2.Checked = False
            On Error GoTo L0
            Command1.Enabled = True
            Loghi.Text = "Immaggine Menu Documenti"
            Icona = ""
            Image1.Image = Image.FromFile(Trim(TextBox1.Text))
            loghi5 = Image.FromFile(Trim(TextBox1.Text))
            PictureBox5.Image = loghi5
            PictureBox5.Visible = True
            copia()
        Else
            Exit Sub
        End If
L0:
    End Sub
    ''' <summary>
    ''' Loads no preview and leaves Command1 unchanged; it goes straight to copia, which takes the
    ''' source from TextBox1 and refreshes Paginiz.EventoPross.
    ''' </summary>
    Private Sub Immag_EVE_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Immag_EVE.Click
        If Immag_EVE.Checked = True Then
            Gest_Logo4.Checked = False
            Gest_LogoB.Checked = False
            Gest_Logo2.Checked = False
            Gest_Logo3.Checked = False
            Gest_Logo1.Checked = False
            Logo1.Checked = False
            Logo2.Checked = False
            On Error GoTo L0
            Loghi.Text = "Immaggine Eventi"
            Icona = ""
            copia()
L0:
        Else
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Returns to Paginiz by re-enabling and showing it, then hides this form, which stays loaded
    ''' with its selections.
    ''' </summary>
    Private Sub ButtonStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonStop.Click
        On Error GoTo L0
L0:
        Paginiz.Enabled = True
        Paginiz.Show()
        Me.Hide()
    End Sub
    ''' <summary>
    ''' Unlike ButtonStop it re-enables Paginiz without calling Show; this button is enabled only
    ''' after Command1_Click passes its checks.
    ''' </summary>
    Private Sub USCITA_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles USCITA.Click
        Paginiz.Enabled = True
        Me.Hide()

    End Sub
    ''' <summary>
    ''' Validation only, since copying already happened when the option was clicked: it checks that
    ''' an option is ticked and TextBox1 holds a path before enabling USCITA.
    ''' </summary>
    Private Sub Command1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command1.Click
        If Immag_EVE.Checked = False And Gest_LogoB.Checked = False And Gest_Logo1.Checked = False And Gest_Logo2.Checked = False And Gest_Logo3.Checked = False And Gest_Logo4.Checked = False And Logo1.Checked = False And Logo2.Checked = False Then
            MESSAGGIO = MsgBox("Non è stato scelta l'operazione da intraprendere !!!", , "SCELTA LOGHI")
            Exit Sub
        End If
        If TextBox1.Text = "" Then
            MESSAGGIO = MsgBox("Non è stato scelto nessun logo !!!", , "SCELTA LOGHI")
            Exit Sub
        End If
        USCITA.Enabled = True
    End Sub

    ''' <summary>
    ''' Copies the file named in TextBox1 into cartelloghi under the checked option's fixed name,
    ''' asking before setting an existing copy aside, then reloads the copy into Paginiz where that
    ''' option has a target.
    ''' </summary>
    Public Sub copia()
        Dim pip As String = ""
        Dim nomefile As String = ""
        Dim vicona As String
        ' Every destination name ends in .jpg whatever filter found the source; trovafile is
        ' unaffected because it sets Estens again before listing.
        Estens = ".jpg"
        vicona = TextBox1.Text
        CartDest = (cartelloghi)
        If Estens = "" Then
            Estens = Mid(vicona, Lung, 4)
        End If
        ' Example: with Gest_Logo3 checked, pip is cartelloghi followed by "\IconaBase3.jpg".
        If Gest_LogoB.Checked = True Then
            pip = CartDest & "\IconaBase" & Estens
            nomefile = "IconaBase" & "-" & Estens
        End If
        If Gest_Logo1.Checked = True Then
            pip = CartDest & "\IconaBase1" & Estens
            nomefile = "IconaBase1" & "-" & Estens
        End If
        If Gest_Logo2.Checked = True Then
            pip = CartDest & "\IconaBase2" & Estens
            nomefile = "IconaBase2" & "-" & Estens
        End If

        If Gest_Logo3.Checked = True Then
            pip = CartDest & "\IconaBase3" & Estens
            nomefile = "IconaBase3" & "-" & Estens
        End If

        If Gest_Logo4.Checked = True Then
            pip = CartDest & "\IconaBase4" & Estens
            nomefile = "IconaBase4" & "-" & Estens
        End If
        If Logo1.Checked = True Then
            pip = CartDest & "\logo" & Estens
            nomefile = "logo" & "-" & Estens
        End If
        If Logo2.Checked = True Then
            pip = CartDest & "\logocom" & Estens
            nomefile = "logocom" & "-" & Estens
        End If
        If Immag_EVE.Checked = True Then
            pip = CartDest & "\FotoEve" & Estens
            nomefile = "FotoEve" & "-" & Estens
        End If


        ' Overwrites whatever the option handlers left in Icona.
        Icona = vicona
        filedachiude = pip

        ' On Yes the existing file is moved aside in the same folder, e.g. "IconaBase-.jpg".
        If System.IO.File.Exists(pip) Then
            risposta = MsgBox("il File esiste !!  ---  Vuoi Cancellarlo  SI/NO ", MsgBoxStyle.YesNo)

            ' On No the method returns and nothing is copied.
            If risposta = MsgBoxResult.Yes Then
                ' Overwrite True replaces any earlier set-aside copy with the same name, so only
                ' the latest previous version is kept.
                My.Computer.FileSystem.MoveFile(pip, CartDest & "\" & nomefile, True)
                If Logo1.Checked = True Then
                    ' The Logo1 and Logo2 controls fall back to the LogoCentro resource image
                    ' while the file is being replaced.
                    Logo1.Image = My.Resources.LogoCentro
                End If
                If Logo2.Checked = True Then
                    Logo2.Image = My.Resources.LogoCentro
                End If
                MsgBox("cancella manualmente il file, USCENDO DAL PROGRAMMA " & vbCr & " dalla cartella LOGHI-STAMPA eliminare il file " & filedachiude & "", MsgBoxStyle.Information, "")
                ' Opens the logo folder through the Windows Shell COM object so the user can
                ' delete the moved file by hand.
                CreateObject("Shell.Application").ShellExecute(cartelloghi)
            Else
                Exit Sub
            End If
        End If

        ' Reached when no file existed or the user chose Yes; FileCopy overwrites pip if it is
        ' still there.
        FileCopy(vicona, pip)
        ' The next option or filter click re-enables Command1, which is needed before USCITA can
        ' be unlocked again.
        Command1.Enabled = False
        ' Only the base icon, the two header logos and the event photo are pushed to Paginiz. The
        ' four menu icons are only copied. The reload reads the copy; GDI+ under Mono maps no "\".
        If Gest_LogoB.Checked = True Then
            ' Gest_LogoB maps to Paginiz.Logo3, and each reload keeps the new copy open for as
            ' long as Paginiz shows it.
            Paginiz.Logo3.Image = Image.FromFile(Replace(pip, "\", IO.Path.DirectorySeparatorChar))
        End If
        If Logo1.Checked = True Then
            Paginiz.Logo1.Image = Image.FromFile(Replace(pip, "\", IO.Path.DirectorySeparatorChar))
        End If
        If Logo2.Checked = True Then
            Paginiz.Logo2.Image = Image.FromFile(Replace(pip, "\", IO.Path.DirectorySeparatorChar))
        End If
        If Immag_EVE.Checked = True Then
            Paginiz.EventoPross.Image = Image.FromFile(Replace(pip, "\", IO.Path.DirectorySeparatorChar))
        End If
    End Sub
    ''' <summary>
    ''' Lowercases filedachiude, which copia sets to the destination path, and kills every process
    ''' whose name equals that text; with no match the loop does nothing.
    ''' </summary>
    Sub chiudi_processo()
        Dim s As String = filedachiude.tolower
        Dim localByName() As Process = Process.GetProcessesByName(s)
        For Each P As Process In localByName
            P.Kill()
        Next
    End Sub
End Class
