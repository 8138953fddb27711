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

    ''' <summary>Starts the program on a new, empty folder, as a new user would.</summary>
    Public Function Avvia() As String
        Dim cartella = Path.Combine(Path.GetTempPath(), "elsavo-test-" & Guid.NewGuid().ToString("N"))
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
                campo.SetValue(Nothing, Nothing)
            Next
            If modulo.TypeInitializer IsNot Nothing Then modulo.TypeInitializer.Invoke(Nothing, Nothing)
        Next
    End Sub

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
