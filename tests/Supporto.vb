Imports System.Threading
Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Helpers of the tests: every test body runs on one user-interface thread, as the program runs,
''' with the main window shown; the dialogs that a job opens are answered in order by the actions
''' queued with Rispondi.
''' </summary>
Public Module Supporto

    Private filo As Thread
    Private ponte As Control
    Private ReadOnly coda As New Queue(Of Action(Of Form))
    Private ultimo As Form
    Private errore_risposta As Exception
    Private WithEvents orologio As Windows.Forms.Timer
    ''' <summary>The texts of the message boxes shown since the last Nuovo_progetto.</summary>
    Public ReadOnly Messaggi As New List(Of String)

    Public ReadOnly Property Main As COMB.Main
        Get
            Return COMB.My.MyProject.Forms.Main
        End Get
    End Property

    ''' <summary>
    ''' Runs the body on the user-interface thread; on the first call it shows the main window, as
    ''' COMB.exe does when started with no project file.
    ''' </summary>
    Public Sub UI(ByVal corpo As Action)
        If filo Is Nothing Then
            Dim pronto As New ManualResetEvent(False)
            filo = New Thread(Sub()
                                  ponte = New Control()
                                  ponte.CreateControl()
                                  orologio = New Windows.Forms.Timer With {.Interval = 30}
                                  orologio.Start()
                                  pronto.Set()
                                  Application.Run()
                              End Sub)
            filo.SetApartmentState(ApartmentState.STA)
            filo.IsBackground = True
            filo.Start()
            pronto.WaitOne()
            Esegui(Sub()
                       Riga_di_comando()
                       Main.Show()
                   End Sub)
        End If
        Esegui(corpo)
    End Sub

    Private Sub Esegui(ByVal corpo As Action)
        Dim errore As Exception = Nothing
        ponte.Invoke(New MethodInvoker(Sub()
                                           Try
                                               corpo()
                                           Catch ex As Exception
                                               errore = ex
                                           End Try
                                       End Sub))
        coda.Clear()
        If errore Is Nothing Then errore = errore_risposta
        errore_risposta = Nothing
        If errore IsNot Nothing Then Throw New Exception(errore.Message, errore)
    End Sub

    ''' <summary>Sets the command line that the program reads (My.Application.CommandLineArgs).</summary>
    Public Sub Riga_di_comando(ByVal ParamArray argomenti As String())
        GetType(ApplicationServices.ConsoleApplicationBase).GetProperty("InternalCommandLine", BindingFlags.NonPublic Or BindingFlags.Instance) _
            .SetValue(COMB.My.MyProject.Application, New ObjectModel.ReadOnlyCollection(Of String)(argomenti))
    End Sub

    ''' <summary>Queues the answer to the next dialog or message box that opens.</summary>
    Public Sub Rispondi(ByVal azione As Action(Of Form))
        coda.Enqueue(azione)
    End Sub

    ''' <summary>Queues the answer to the next dialog, which must be a T.</summary>
    Public Sub Rispondi(Of T As Form)(ByVal azione As Action(Of T))
        coda.Enqueue(Sub(f) azione(DirectCast(f, T)))
    End Sub

    ''' <summary>Queues a press of OK on the next message box, keeping its text in Messaggi.</summary>
    Public Sub Conferma()
        coda.Enqueue(Sub(f) f.DialogResult = DialogResult.OK)
    End Sub

    Private Sub orologio_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles orologio.Tick
        Dim aperto As Form = Nothing
        For Each f As Form In Application.OpenForms
            If f.Visible AndAlso f.Modal Then aperto = f
        Next
        If aperto Is Nothing OrElse aperto Is ultimo OrElse coda.Count = 0 Then Exit Sub
        ultimo = aperto
        AddHandler aperto.VisibleChanged, Sub(s, a) If ultimo Is s Then ultimo = Nothing
        Dim testo = aperto.GetType().GetProperty("UIAMessage", BindingFlags.NonPublic Or BindingFlags.Instance)
        If testo IsNot Nothing Then Messaggi.Add(testo.GetValue(aperto))
        ' Run outside the tick, so that the timer goes on answering the dialogs that the action opens.
        Dim azione = coda.Dequeue()
        ponte.BeginInvoke(New MethodInvoker(Sub()
                                                Try
                                                    azione(aperto)
                                                Catch ex As Exception
                                                    errore_risposta = ex
                                                    aperto.DialogResult = DialogResult.Cancel
                                                End Try
                                            End Sub))
    End Sub

    ''' <summary>Starts a new, empty project through Nuovo (answering its question).</summary>
    Public Sub Nuovo_progetto()
        Conferma()
        Main.NuovoToolStripButton.PerformClick()
        Messaggi.Clear()
    End Sub

    ''' <summary>Adds a load through Aggiungi with the given structure and action.</summary>
    Public Sub Aggiungi_carico(ByVal nome As String, ByVal struttura As Integer, ByVal azione As Integer)
        Rispondi(Of COMB.def_Load)(Sub(d)
                                       d.ComboBox_tipo_struttura.SelectedIndex = struttura
                                       d.ComboBox_tipo_azione.SelectedIndex = azione
                                       d.TextBox_nome_carico.Text = nome
                                       d.Button1.PerformClick()
                                   End Sub)
        Main.Button1.PerformClick()
    End Sub

    ''' <summary>Adds a group through Aggiungi with the named loads, each with coefficient 1.</summary>
    Public Sub Aggiungi_gruppo(ByVal nome As String, ByVal ParamArray carichi As String())
        Rispondi(Of COMB.def_gruppi)(Sub(d)
                                         d.TextBox_nome_gruppo.Text = nome
                                         For Each c In carichi
                                             d.ListBox1.SelectedItem = c
                                             d.Button1.PerformClick()
                                         Next
                                         d.OK_Button.PerformClick()
                                     End Sub)
        Main.Button10.PerformClick()
    End Sub

    ''' <summary>Adds an origin through Aggiungi with the named loads (the default name when nome is "").</summary>
    Public Sub Aggiungi_origine(ByVal nome As String, ByVal ParamArray carichi As String())
        Rispondi(Of COMB.def_origine_carichi)(Sub(d)
                                                  If nome <> "" Then d.TextBox_nome_origine.Text = nome
                                                  For Each c In carichi
                                                      d.ListBox1.SelectedItem = c
                                                      d.Button1.PerformClick()
                                                  Next
                                                  d.OK_Button.PerformClick()
                                              End Sub)
        Main.Button6.PerformClick()
    End Sub

    ''' <summary>Selects two loads (by position) and the relation (0 Concorde, 1 Discorde) in def_Vincoli.</summary>
    Public Sub Scegli_vincolo(ByVal d As COMB.def_Vincoli, ByVal carico1 As Integer, ByVal vincolo As Integer, ByVal carico2 As Integer)
        DirectCast(d.Controls.Find("ComboBox_carico1", True)(0), ComboBox).SelectedIndex = carico1
        d.ComboBox_vincolo.SelectedIndex = vincolo
        d.ComboBox_carico2.SelectedIndex = carico2
    End Sub

    ''' <summary>Adds one constraint through Definisci.</summary>
    Public Sub Aggiungi_vincolo(ByVal carico1 As Integer, ByVal vincolo As Integer, ByVal carico2 As Integer)
        Rispondi(Of COMB.def_Vincoli)(Sub(d)
                                          Scegli_vincolo(d, carico1, vincolo, carico2)
                                          d.Button_add_vincolo.PerformClick()
                                          d.OK_Button.PerformClick()
                                      End Sub)
        Main.Button14.PerformClick()
    End Sub

    ''' <summary>The combination counts of the main window, EQU to ECC and the total.</summary>
    Public Function Conteggi() As String
        Return String.Join(" ", {Main.TextBox_EQU.Text, Main.TextBox_STR.Text, Main.TextBox_GEO.Text, Main.TextBox_QP.Text,
                                 Main.TextBox_FR.Text, Main.TextBox_CAR.Text, Main.TextBox_SIS.Text, Main.TextBox_ECC.Text, Main.TextBox_TOT.Text})
    End Function

    ''' <summary>The path of a data file of the tests (tests/Dati).</summary>
    Public Function Dati(ByVal nome As String) As String
        Return IO.Path.Combine(IO.Path.GetDirectoryName(GetType(Supporto).Assembly.Location), "Dati", nome)
    End Function

    ''' <summary>A temporary file path with the given extension.</summary>
    Public Function File_temporaneo(ByVal estensione As String) As String
        Return IO.Path.Combine(IO.Path.GetTempPath(), "comb_test_" & Guid.NewGuid().ToString("N") & estensione)
    End Function

End Module
