Imports System.Data.SqlClient
Imports System.IO
Imports System.Reflection
Imports Xunit

' Talnevel's customers' screen, FrmClientiFornitori from Talnevel.exe with Talnevel's and GalvaLin's Generale
' set as Splash leaves them (folders under HOME, the connection, the lookups): a customer is added, changed and deleted
' through ToolBar3's own ButtonClick, the buttons pressed as the toolbar raises them, and found by the name's search
' (Button9) with an apostrophe in the text; each message box is answered with its first button (OK, Yes), as a user confirming.
Public Class ClientiFornitoriTests

    Private Shared ReadOnly Bin As String = Path.GetFullPath(Path.Combine(Path.GetDirectoryName(GetType(ClientiFornitoriTests).Assembly.Location), "..", "..", "bin"))

    Private Shared Function Ctl(Of T)(ByVal frm As Object, ByVal nome As String) As T
        Return CType(frm.GetType().GetProperty(nome, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).GetValue(frm), T)
    End Function

    ' What a click does: the control's own event, as Windows Forms raises it.
    Private Shared Sub Premi(ByVal ctrl As Control, ByVal metodo As String, ByVal e As EventArgs)
        ctrl.GetType().GetMethod(metodo, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(ctrl, {e})
    End Sub

    Private Shared Function Nomi(ByVal c As SqlConnection) As List(Of String)
        Dim l As New List(Of String)
        Dim cmd As New SqlCommand("select RagioneSoc from Clienti where RagioneSoc like @nome", c)
        cmd.Parameters.AddWithValue("@nome", "TEST CLIENTE%")
        Using r As SqlDataReader = cmd.ExecuteReader()
            While r.Read()
                l.Add(r.GetString(0).Trim)
            End While
        End Using
        Return l
    End Function

    <Fact>
    Public Sub Clienti_AggiungiModificaElimina_DallaToolbar()
        Dim app As String = QueryTests.AppLocal() & "\"
        ' Generale's folders are cut from CurrentUserApplicationData at "Lanlara Software", the company of the program
        ' that runs (here the xunit runner): the user's configuration folder is named so that the cut finds it; the
        ' folders are set below as Splash sets them.
        Dim config As String = Environment.GetEnvironmentVariable("XDG_CONFIG_HOME")
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", Path.Combine(Path.GetDirectoryName(QueryTests.AppLocal()), "Lanlara Software"))
        Dim talnevel As Assembly = Assembly.LoadFrom(Path.Combine(Bin, "Talnevel.exe"))
        talnevel.GetType("Talnevel.Generale").GetField("DBNome").GetValue(Nothing)
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", config)
        Dim db As New GalvaLin.DBNet("TalnevelArch", ".\SQLEXPRESS")
        For Each g As Type In {GetType(GalvaLin.QueryGest).Assembly.GetType("GalvaLin.Generale"), talnevel.GetType("Talnevel.Generale")}
            g.GetField("AppPath").SetValue(Nothing, app)
            g.GetField("AppLocal").SetValue(Nothing, app)
            g.GetField("DatiPath").SetValue(Nothing, app & "Dati\")
            g.GetField("DatiLocal").SetValue(Nothing, app & "Dati\")
            g.GetField("Dbase").SetValue(Nothing, db)
            g.GetMethod("AggiornaAllDtable").Invoke(Nothing, Nothing)
        Next
        Dim tipo As Type = talnevel.GetType("Talnevel.FrmClientiFornitori")
        Dim frm As Form = CType(Activator.CreateInstance(tipo), Form)
        tipo.GetProperty("ImpostaAgente").SetValue(frm, [Enum].Parse(tipo.GetNestedType("EnumIntestatario"), "Cliente"))
        Dim messaggi As New List(Of String)
        Dim t As New System.Windows.Forms.Timer With {.Interval = 300}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms
                                   If f.GetType.Name = "MessageBoxForm" AndAlso f.Visible Then
                                       messaggi.Add(CStr(f.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                                       f.AcceptButton.PerformClick()
                                       Exit For
                                   End If
                               Next
                           End Sub
        t.Start()
        Dim c As SqlConnection = QueryTests.Connessione()
        Dim id As Integer = 0
        Try
            frm.Show()
            Dim barra As ToolBar = Ctl(Of ToolBar)(frm, "ToolBar3")
            Dim elenco As ListView = Ctl(Of ListView)(frm, "ListView2")
            Ctl(Of TextBox)(frm, "TextBox1").Text = "TEST CLIENTE"
            Ctl(Of ComboBox)(frm, "ComboBox2").SelectedIndex = 0
            Ctl(Of ComboBox)(frm, "ComboBox3").SelectedIndex = 0
            Premi(barra, "OnButtonClick", New ToolBarButtonClickEventArgs(barra.Buttons(2)))
            Assert.Equal({"TEST CLIENTE"}, Nomi(c))
            Assert.Equal({"Cliente Aggiunto Correttamente!"}, messaggi)
            id = CInt(elenco.Items.Cast(Of ListViewItem).First(Function(i) i.SubItems(1).Text = "TEST CLIENTE").Text)

            Dim riga As ListViewItem = elenco.Items.Cast(Of ListViewItem).First(Function(i) i.SubItems(1).Text = "TEST CLIENTE")
            riga.Selected = True
            Premi(elenco, "OnClick", EventArgs.Empty)
            Ctl(Of TextBox)(frm, "TextBox1").Text = "TEST CLIENTE DELL'ORTO"
            Premi(barra, "OnButtonClick", New ToolBarButtonClickEventArgs(barra.Buttons(4)))
            Assert.Equal({"TEST CLIENTE DELL'ORTO"}, Nomi(c))

            Ctl(Of RadioButton)(frm, "RD01").Checked = True
            Ctl(Of TextBox)(frm, "TxtSearch").Text = "DELL'ORTO"
            Premi(Ctl(Of Button)(frm, "Button9"), "OnClick", EventArgs.Empty)
            Assert.Equal({"TEST CLIENTE DELL'ORTO"}, elenco.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(1).Text.Trim))

            riga = elenco.Items.Cast(Of ListViewItem).First(Function(i) i.SubItems(1).Text = "TEST CLIENTE DELL'ORTO")
            riga.Selected = True
            Premi(barra, "OnButtonClick", New ToolBarButtonClickEventArgs(barra.Buttons(3)))
            Assert.Empty(Nomi(c))
            Assert.DoesNotContain("TEST CLIENTE DELL'ORTO", elenco.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(1).Text))
            Assert.Equal(4, messaggi.Count)
        Finally
            t.Dispose()
            frm.Dispose()
            Dim cmd As New SqlCommand("delete from Clienti_SchedaPagamenti where IDPadre = @id; delete from Clienti where RagioneSoc like @nome", c)
            cmd.Parameters.AddWithValue("@id", id)
            cmd.Parameters.AddWithValue("@nome", "TEST CLIENTE%")
            cmd.ExecuteNonQuery()
            c.Dispose()
        End Try
    End Sub

    ' An agent's commission for one customer (type Cliente), as the customer's card (ComboBox7, TextBox26) reads it:
    ' saved through add_Provv and read back as Cliente, for that customer. A new agent, before any rate, counts none.
    ' The agent, the only one, deleted from the agents' list is no longer in it.
    <Fact>
    Public Sub Agente_ProvvigionePerCliente_RilettaPerQuelCliente()
        SchedaArticoloTests.ImpostaGenerale()
        Assert.Equal(0, CInt(New Talnevel.ClsDocumenti.Agenti().count_Provvs))
        Dim c As SqlConnection = QueryTests.Connessione()
        Dim cmd As New SqlCommand("insert into Clienti (RagioneSoc) values (@nome); insert into Agenti (Nome_Agente, TipoProvvigione, VariTipoProvvigione, email, Telefono, Telefono2) values (@nome, 1, 1, '', '', ''); " &
                                  "select cast(SCOPE_IDENTITY() as int), (select max(ID) from Clienti where RagioneSoc = @nome)", c)
        cmd.Parameters.AddWithValue("@nome", "TEST CLIENTE AGENTE")
        Dim id(1) As Integer
        Using r As SqlDataReader = cmd.ExecuteReader()
            r.Read()
            id = {r.GetInt32(0), r.GetInt32(1)}
        End Using
        Try
            Dim agente As New Talnevel.ClsDocumenti.Agenti(id(0))
            agente.add_Provv(New Talnevel.ClsDocumenti.Agenti.StrSchemaProvvigioneAdd With {.TipoProvvigione = Talnevel.ClsDocumenti.Agenti.EnTipoProvvigioni.Cliente, .IDRiferimento = id(1), .Provvigione = 4.5})
            Dim p As Talnevel.ClsDocumenti.Agenti.StrProvvigioni = New Talnevel.ClsDocumenti.Agenti(id(0)).items_Provvigioni(0)
            Assert.Equal({"Cliente", CStr(id(1)), "TEST CLIENTE AGENTE"}, {p.Tipo.ToString, CStr(p.IDRiferimento), p.Riferimento.Trim})
            Dim lista As New Talnevel.ClsDocumenti.Agenti()
            Dim scelto As Talnevel.ClsDocumenti.Agenti.StrAgente = lista(0)
            lista.Kill()
            Assert.Equal(0, lista.Agenti_Count)
        Finally
            cmd = New SqlCommand("delete from Agenti_Provvigioni where IDAgente = @ag; delete from Agenti where ID = @ag; delete from Clienti where ID = @cl", c)
            cmd.Parameters.AddWithValue("@ag", id(0))
            cmd.Parameters.AddWithValue("@cl", id(1))
            cmd.ExecuteNonQuery()
            c.Dispose()
        End Try
    End Sub
End Class
