<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' What the tests start from: a new data folder under the program's own start (Paginiz shown as the
''' program shows it), with the message boxes it raises answered and their texts kept.
''' </summary>
Friend Module TestEnv
    ''' <summary>Answers for the next message boxes, in order; with none queued a box gets its first button.</summary>
    Public ReadOnly Risposte As New Queue(Of DialogResult)
    ''' <summary>The texts of the message boxes shown since the last Avvia.</summary>
    Public ReadOnly Messaggi As New List(Of String)
    Private WithEvents Risponditore As Timer

    ''' <summary>The program's default form instances (what its code calls Paginiz, InsNomi, ...).</summary>
    Public ReadOnly Property Maschere As Global.ELSAVO.My.MyProject.MyForms
        Get
            Return Global.ELSAVO.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>Starts the program on a new, empty folder (or again on the one given), as a new user would (culture it-IT, as its own start sets).</summary>
    Public Function Avvia(Optional cartella As String = Nothing) As String
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("it-IT")
        Threading.Thread.CurrentThread.CurrentUICulture = New Globalization.CultureInfo("it-IT")
        If cartella Is Nothing Then cartella = Path.Combine(Path.GetTempPath(), "elsavo-test-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(cartella)
        Messaggi.Clear()
        Risposte.Clear()
        If Risponditore Is Nothing Then Risponditore = New Timer With {.Interval = 20, .Enabled = True}
        NuovoProcesso()
        percorso = cartella
        fullPath = ""
        Global.ELSAVO.My.MyProject.Forms.Paginiz.Show()
        Return cartella
    End Function

    ''' <summary>
    ''' What a new process has: no form, and the modules' variables as their initializers set them.
    ''' </summary>
    Private Sub NuovoProcesso()
        Dim forme = Global.ELSAVO.My.MyProject.Forms
        For Each campo In forme.GetType().GetFields(Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic)
            Dim forma = TryCast(campo.GetValue(forme), Form)
            If forma Is Nothing Then Continue For
            forma.Dispose()
            campo.SetValue(forme, Nothing)
        Next
        For Each f In Application.OpenForms.Cast(Of Form).ToList()
            f.Dispose()
        Next
        For Each modulo In GetType(Global.ELSAVO.Paginiz).Assembly.GetTypes().Where(Function(t) t.Namespace = "ELSAVO" AndAlso
                t.IsDefined(GetType(CompilerServices.StandardModuleAttribute), False))
            For Each campo In modulo.GetFields(Reflection.BindingFlags.Static Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic).Where(Function(c) Not c.IsLiteral)
                ' A connection the last test left open is closed here, not later by the finalizer thread.
                Dim aperta As Object = campo.GetValue(Nothing)
                If aperta IsNot Nothing AndAlso aperta.GetType().Name = "OleDbConnection" Then aperta.Close()
                campo.SetValue(Nothing, Nothing)
            Next
            If modulo.TypeInitializer IsNot Nothing Then modulo.TypeInitializer.Invoke(Nothing, Nothing)
        Next
        GC.Collect()
        GC.WaitForPendingFinalizers()
    End Sub

    ''' <summary>A file a job wrote (PDF or copy), found by the start of its name in the folder given.</summary>
    Public Function Uscita(cartella As String, inizio As String) As String
        Return IO.File.ReadAllText(Directory.GetFiles(cartella.Replace("\", "/"), inizio & "*").Single())
    End Function

    ''' <summary>The newest page printed (Stampe\Stampati), whole.</summary>
    Public Function UltimaStampa() As String
        Return IO.File.ReadAllText(Directory.GetFiles(Path.Combine(percorso, "Stampe", "Stampati")).Max())
    End Function

    ''' <summary>The values of the first column of a query on one of the data folder's databases.</summary>
    Public Function Leggi(db As String, sql As String) As List(Of String)
        Dim file = Path.Combine(CartelArchiv.Replace("\", "/"), db)
        Using c As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & file)
            c.Open()
            Using cmd = c.CreateCommand()
                cmd.CommandText = sql
                Dim valori As New List(Of String)
                Using r = cmd.ExecuteReader()
                    While r.Read()
                        valori.Add(Convert.ToString(r.GetValue(0)))
                    End While
                End Using
                Return valori
            End Using
        End Using
    End Function

    ''' <summary>Runs a statement straight on one of the data folder's databases.</summary>
    Public Sub Scrivi(db As String, sql As String)
        Using c As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & Path.Combine(CartelArchiv.Replace("\", "/"), db))
            c.Open()
            Using cmd = c.CreateCommand()
                cmd.CommandText = sql
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>Rows of a query on one of the program's connections, as column name -> value.</summary>
    Public Function Righe(conn As Object, sql As String, ParamArray valori() As String) As List(Of Dictionary(Of String, Object))
        Dim cmd As Object = Activator.CreateInstance(conn.GetType().Assembly.GetType("System.Data.OleDb.OleDbCommand"), sql)
        For Each v In valori
            cmd.Parameters.AddWithValue("?", v)
        Next
        conn.Close()
        conn.Open()
        cmd.Connection = conn
        Dim r As Object = cmd.ExecuteReader(), l As New List(Of Dictionary(Of String, Object))
        While r.Read()
            Dim riga As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
            For i = 0 To r.FieldCount - 1
                riga(r.GetName(i)) = r.GetValue(i)
            Next
            l.Add(riga)
        End While
        conn.Close()
        Return l
    End Function

    ''' <summary>Raises a control's event as a user action does (Click, Validated ...), so its Handles clauses run.</summary>
    Public Sub Evento(c As Control, Optional nome As String = "Click")
        Try
            c.GetType().GetMethod("On" & nome, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(c, {EventArgs.Empty})
        Catch ex As Reflection.TargetInvocationException
            Throw ex.InnerException
        End Try
    End Sub

    ''' <summary>Member "000n" NOME with a birth date and, unless tessera is False, this year's card 100+n.</summary>
    Public Sub InserisciSocio(n As Integer, nome As String, Optional nascita As String = "01/01/1950", Optional tessera As Boolean = True, Optional piscina As String = "SI")
        Dim c = n.ToString("0000")
        Scrivi("DatiSoci.mdb", "INSERT INTO Soci (CodiceSocio,NomeSocio,ViaSocio,CapSocio,CittaSocio,TelefonoSocio,ProvinciaSocio,CodFisSocio,EmailSocio,AnnoTessera,DataNascita,Piscina,Palestra,Ballo,DataRinnovo,CittaNascita,ProvinciaNascita,SituazioneAnag,NomeCompagno) " &
               "VALUES ('" & c & "','" & nome & "','VIA ROMA " & n & "','17100','SAVONA','019123','SV','RSSMRA50A01I480X','-','" & Now.Year & "','" & nascita & "','-','-','-','-','SAVONA','SV','-','-')")
        If tessera Then Scrivi("DatiSoci.mdb", "INSERT INTO Tessere (CodiceTesSocio,DataRinnovoTes,AnnoTessera,TesseraAff,AttPiscina,AttPalestra,AttBallo,AttGinnastica,AttBalliGru,ComuneDive,NumAffDive) " &
               "VALUES ('" & c & "','01/01/" & Now.Year & "','" & Now.Year & "','" & 100 + n & "','" & piscina & "','NO','NO','NO','NO','-','-')")
    End Sub

    ''' <summary>Takes the affiliation block 101-150 of this year from Paginiz: cards 10,00, total fee 30,00.</summary>
    Public Function Blocco() As GestTessAff
        Evento(Maschere.Paginiz.GestioneTess)
        Dim g = Maschere.GestTessAff
        Evento(g.NUOVO)
        g.TextBox3.Text = "101" : g.TextBox4.Text = "150"
        Evento(g.TextBox4, "Validated")
        g.TextBox14.Text = "10" : g.TextBox17.Text = "30" : g.TextBox19.Text = "0"
        Evento(g.Registra)
        Evento(g.USCITA)
        Return g
    End Function

    ''' <summary>Opens the renewal for a member from Paginiz and types the affiliation card number.</summary>
    Public Function Rinnovo(nome As String, tessera As String) As Tesserament
        Evento(Maschere.Paginiz.RinnovoTess)
        Dim t = Maschere.Tesserament
        t.ListBox1.SelectedItem = nome
        Evento(t.RegTess)
        t.TextBox15.Text = tessera
        Evento(t.TextBox15, "Validated")
        Return t
    End Function

    ''' <summary>
    ''' "CONTRIBUTI DEI SOCI": a new event GITA costing the quota given (50,00 unless told), with the deposit given, saved, confirmed
    ''' (its file is created), chosen again and confirmed for the bookings.
    ''' </summary>
    Public Function Gita(Optional acconto As String = "0,00", Optional quota As String = "50,00") As Contr_Soci
        Evento(Maschere.Paginiz.EventiSTRA)
        Dim c = Maschere.Contr_Soci
        Evento(c.NUOVOEVE)
        c.TextBox16.Text = "GITA"
        c.ComboBox3.SelectedItem = c.ComboBox3.Items.Cast(Of String).First(Function(n) n.StartsWith("0004"))
        c.ComboBox4.SelectedIndex = 0
        c.TextBox20.Text = quota
        c.TextBox37.Text = acconto
        Evento(c.Salvaeve)
        Evento(c.CONFERMA)
        c.ComboBox2.SelectedItem = "GITA"
        Evento(c.CONFERMA)
        Return c
    End Function

    ''' <summary>The name typed in the booking's name box and the box left, as the user looks a member up.</summary>
    Public Sub ScriviNome(c As Contr_Soci, nome As String)
        c.TextBox1.Text = nome
        c.TextBox1.Modified = True
        Evento(c.TextBox1, "Validated")
    End Sub

    ''' <summary>A booking paid in cash for the member or non-member typed in the name box.</summary>
    Public Sub Prenota(c As Contr_Soci, nome As String)
        ScriviNome(c, nome)
        Evento(c.RadioButton3)
        Evento(c.SALVACLI)
    End Sub

    ''' <summary>ROSSI MARIO's booking revoked with a 10 % penalty (Penale), saved.</summary>
    Public Sub RevocaConPenale(c As Contr_Soci)
        Evento(c.Button1)
        ScriviNome(c, "ROSSI MARIO")
        Evento(c.Button3)
        Maschere.Penale.TextBox2.Text = "10"
        Evento(Maschere.Penale.TextBox2, "Validated")
        Evento(Maschere.Penale.Button1)
        Evento(c.SALVACLI)
    End Sub

    Private Sub Risponditore_Tick(sender As Object, e As EventArgs) Handles Risponditore.Tick
        For Each f In Application.OpenForms.Cast(Of Form).ToList()
            If f.GetType().Name <> "MessageBoxForm" OrElse Not f.Visible Then Continue For
            Dim testi = f.GetType().GetFields(Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).
                Where(Function(c) c.FieldType Is GetType(String)).Select(Function(c) CStr(c.GetValue(f)))
            Messaggi.Add(testi.OrderByDescending(Function(t) If(t, "").Length).First())
            f.DialogResult = If(Risposte.Count > 0, Risposte.Dequeue(), PrimoBottone(f))
        Next
    End Sub

    Private Function PrimoBottone(f As Form) As DialogResult
        Dim b = f.Controls.OfType(Of Button)().OrderBy(Function(c) c.Left).First()
        Select Case b.Text.Replace("&", "")
            Case "Yes" : Return DialogResult.Yes
            Case "No" : Return DialogResult.No
            Case "Cancel" : Return DialogResult.Cancel
            Case "Retry" : Return DialogResult.Retry
            Case "Abort" : Return DialogResult.Abort
            Case Else : Return DialogResult.OK
        End Select
    End Function
End Module
