Imports System.Collections.Concurrent
Imports System.Data.SqlClient
Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' What every test needs: one UI thread for all forms, the tr-TR culture the program sets, data.dbs
''' beside the runner (Application.StartupPath) pointing at the SQL Server stand-in, and message boxes
''' answered and recorded instead of waiting for a person.
''' </summary>
Public Module Ortam
    Public ReadOnly Mesajlar As New List(Of String)
    Public Cevap As DialogResult = DialogResult.OK
    ''' <summary>The path file dialogs are answered with (OK); Nothing cancels them.</summary>
    Public DosyaYolu As String
    ''' <summary>The DRAVIRIOBilinmeyenTurler lists the program showed, each closed once seen.</summary>
    Public ReadOnly Pencereler As New List(Of Form)
    Private diyalogHatasi As Exception
    ''' <summary>Called once for every other modal form (options, search, errors), from its message loop, to read, fill and close it.</summary>
    Public Diyalog As Action(Of Form)
    Private ReadOnly verilen As New HashSet(Of Form)
    Private ReadOnly isler As New BlockingCollection(Of Action)
    Private uiThread As Thread

    ''' <summary>Runs the test body on the one UI thread, with message boxes answered by Cevap.</summary>
    Public Sub UI(govde As Action)
        If uiThread Is Nothing Then
            uiThread = New Thread(Sub()
                                      Dim kapatici As New System.Windows.Forms.Timer With {.Interval = 50}
                                      AddHandler kapatici.Tick, AddressOf MesajKapat
                                      kapatici.Start()
                                      For Each i In isler.GetConsumingEnumerable()
                                          i()
                                      Next
                                  End Sub)
            uiThread.SetApartmentState(ApartmentState.STA)
            uiThread.IsBackground = True
            uiThread.Start()
        End If
        Dim hata As Exception = Nothing
        Dim bitti As New ManualResetEventSlim
        isler.Add(Sub()
                      Try
                          Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("tr-TR")
                          Mesajlar.Clear()
                          Cevap = DialogResult.OK
                          DosyaYolu = Nothing
                          diyalogHatasi = Nothing
                          Diyalog = Nothing
                          Pencereler.Clear()
                          govde()
                          If diyalogHatasi IsNot Nothing Then Throw diyalogHatasi
                      Catch ex As Exception
                          hata = If(diyalogHatasi, ex)
                      Finally
                          For Each f In Application.OpenForms.Cast(Of Form).ToList()
                              If f.Visible Then f.Close()
                          Next
                          ' anaform ends the program when it closes; its quit message is taken here so
                          ' that it does not end the next test's message boxes.
                          Application.DoEvents()
                          bitti.Set()
                      End Try
                  End Sub)
        If Not bitti.Wait(TimeSpan.FromMinutes(2)) Then Throw New TimeoutException("UI işi bitmedi")
        If hata IsNot Nothing Then Throw New Exception(hata.Message, hata)
    End Sub

    ' A message box runs its own loop, in which this timer still ticks: its text is kept and it is
    ' closed with Cevap. Mono's file dialog (a CommonDialog+DialogForm) gets DosyaYolu typed and
    ' its Open/Save button pressed, or is cancelled.
    Private Sub MesajKapat(sender As Object, e As EventArgs)
        For Each f In Application.OpenForms.Cast(Of Form).ToList()
            If f.GetType().Name = "DialogForm" Then ' Mono's file dialogs run as this form; its owner is the dialog
                Dim d = TryCast(f.GetType().GetField("owner", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f), FileDialog)
                If d Is Nothing Then Continue For
                Dim uye = Function(ad As String) GetType(FileDialog).GetField(ad, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(d)
                If DosyaYolu IsNot Nothing Then DirectCast(uye("fileNameComboBox"), ComboBox).Text = DosyaYolu
                DirectCast(uye(If(DosyaYolu Is Nothing, "cancelButton", "openSaveButton")), Button).PerformClick()
                Continue For
            End If
            If f.Modal AndAlso Diyalog IsNot Nothing AndAlso f.GetType().Name <> "MessageBoxForm" Then
                If verilen.Add(f) Then f.BeginInvoke(Diyalog, f)
                Continue For
            End If
            If f.GetType().Name <> "MessageBoxForm" Then
                If TypeOf f Is DRAVIRIOBilinmeyenTurler AndAlso f.Modal AndAlso Not Pencereler.Contains(f) Then Pencereler.Add(f) : f.Close()
                Continue For
            End If
            Dim alan = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
            Mesajlar.Add(If(alan IsNot Nothing, CStr(alan.GetValue(f)), f.Text))
            f.DialogResult = Cevap
            f.Close()
        Next
    End Sub

    ''' <summary>Runs yap on the next modal form of type T once it shows, then closes it; a failure in yap fails the test.</summary>
    Public Sub Diyalogda(Of T As Form)(yap As Action(Of T))
        Dim z As New System.Windows.Forms.Timer With {.Interval = 50}
        AddHandler z.Tick, Sub()
                               Dim f = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(x) x.Visible AndAlso x.Modal)
                               If f Is Nothing Then Return
                               z.Stop()
                               z.Dispose()
                                    Try
                                   yap(f)
                               Catch ex As Exception
                                   diyalogHatasi = ex
                               End Try
                               f.Close()
                           End Sub
        z.Start()
    End Sub

    ''' <summary>Lets the forms handle what is queued for them.</summary>
    Public Sub Bekle(Optional ms As Integer = 200)
        Dim son = Date.Now.AddMilliseconds(ms)
        While Date.Now < son
            Application.DoEvents()
            Thread.Sleep(10)
        End While
    End Sub

    Public ReadOnly Property Klasor As String
        Get
            Return Application.StartupPath
        End Get
    End Property

    ''' <summary>data.dbs beside the program, its server row set to the given values.</summary>
    Public Sub DataDbs(server As String, Optional sifre As String = "standin", Optional firma As String = "001-DEMO", Optional donem As String = "01-2026(01.01.2026-31.12.2026)")
        Using c As New System.Data.SQLite.SQLiteConnection("Data Source=" & Path.Combine(Klasor, "data.dbs"))
            c.Open()
            Using k = c.CreateCommand()
                k.CommandText = "UPDATE server SET server=@s, pasword=@p, firma=@f, donem=@d"
                k.Parameters.AddWithValue("@s", server)
                k.Parameters.AddWithValue("@p", sifre)
                k.Parameters.AddWithValue("@f", firma)
                k.Parameters.AddWithValue("@d", donem)
                k.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>The SQL Server stand-in's address: 127.0.0.1 and the port in JALLEREN_SQLPORT (1433 if unset).</summary>
    Public ReadOnly Property Sunucu As String
        Get
            Dim port = Environment.GetEnvironmentVariable("JALLEREN_SQLPORT")
            Return "127.0.0.1" & If(String.IsNullOrEmpty(port), "", "," & port)
        End Get
    End Property

    ''' <summary>The SMTP stand-in's --data folder: JALLEREN_SMTPDATA (the temp folder's smtp if unset).</summary>
    Public ReadOnly Property SmtpKlasoru As String
        Get
            Return If(Environment.GetEnvironmentVariable("JALLEREN_SMTPDATA"), Path.Combine(Path.GetTempPath(), "smtp"))
        End Get
    End Property

    Public ReadOnly Property LogoBaglanti As String
        Get
            Return "Server=" & Sunucu & ";Database=LOGO;User ID=sa;Password=standin"
        End Get
    End Property

    ''' <summary>Runs SQL on the stand-in's Logo database, e.g. to seed the rows a test reads.</summary>
    Public Sub LogoSql(sql As String, ParamArray degerler() As Object)
        Using c As New SqlConnection(LogoBaglanti)
            c.Open()
            Using k As New SqlCommand(sql, c)
                For i = 0 To degerler.Length - 1
                    k.Parameters.AddWithValue("@p" & i, degerler(i))
                Next
                k.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>The program connected to the stand-in, as after the SQL settings and login.</summary>
    Public Sub Baglan()
        DataDbs(Sunucu)
        Assert.True(sqlservermodul.SqlBaglan())
        JALLEREN.kulgiris.rstbaglan()
        sqlservermodul.firmadonemayarla()
    End Sub

    ''' <summary>The nav bar link with this caption, clicked as a user would.</summary>
    Public Sub LinkTikla(nav As Control, baslik As String)
        Dim link = nav.Controls.OfType(Of LinkLabel).First(Function(l) l.Text = baslik)
        GetType(LinkLabel).GetMethod("OnLinkClicked", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(link, {New LinkLabelLinkClickedEventArgs(link.Links(0))})
    End Sub
End Module
