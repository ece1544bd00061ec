Option Strict Off
Option Explicit On

Imports System.Threading
Imports System.Windows.Forms
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The program as a user starts it, shared by every test: one UI thread, the program's own sign-in
''' (CR77LibLogin.CR_fLogin, as Sub Main), MDIPonto created and shown through My.Forms, the company
''' chosen in its picker. Message boxes are answered and their texts kept in Mensagens.
''' </summary>
Friend Module Programa

    Private ReadOnly fila As New System.Collections.Concurrent.BlockingCollection(Of Action)
    Private uiThread As Thread
    Private iniciado As Boolean
    Public ReadOnly Mensagens As New List(Of String)
    ''' <summary>The button the next message boxes answer with (OK, Yes, No ...).</summary>
    Public Resposta As DialogResult = DialogResult.OK

    ''' <summary>Runs acao on the UI thread and waits; an exception there is thrown here.</summary>
    Public Sub Ui(acao As Action)
        If uiThread Is Nothing Then
            uiThread = New Thread(AddressOf Laco) With {.IsBackground = True}
            uiThread.SetApartmentState(ApartmentState.STA)
            uiThread.Start()
        End If
        Dim erro As Exception = Nothing
        Using feito As New ManualResetEventSlim()
            fila.Add(Sub()
                         Try
                             acao()
                         Catch ex As Exception
                             erro = ex
                         Finally
                             feito.Set()
                         End Try
                     End Sub)
            feito.Wait()
        End Using
        If erro IsNot Nothing Then Throw New Exception(erro.Message, erro)
    End Sub

    Private Sub Laco()
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("pt-BR")
        Dim relogio As New System.Windows.Forms.Timer With {.Interval = 30}
        AddHandler relogio.Tick, AddressOf FechaMensagens
        relogio.Start()
        For Each acao In fila.GetConsumingEnumerable()
            acao()
        Next
    End Sub

    Private Sub FechaMensagens(sender As Object, e As EventArgs)
        For Each f As Form In Application.OpenForms
            If f.GetType().Name = "MessageBoxForm" Then
                Dim campo = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                Mensagens.Add(If(campo Is Nothing, f.Text, CStr(campo.GetValue(f))))
                f.DialogResult = Resposta
                f.Close()
                Exit For
            End If
        Next
    End Sub

    ''' <summary>Lets the UI thread run what is queued (timers, closing boxes).</summary>
    Public Sub Espera(Optional milissegundos As Integer = 100)
        Ui(Sub()
               Dim fim = Date.Now.AddMilliseconds(milissegundos)
               Do While Date.Now < fim
                   Application.DoEvents()
                   Thread.Sleep(5)
               Loop
           End Sub)
    End Sub

    ''' <summary>
    ''' Signs in and opens the main window with the company chosen, once for the whole run.
    ''' </summary>
    Public Function Principal() As CtrPto.MDIPonto
        Static mdi As CtrPto.MDIPonto
        If Not iniciado OrElse mdi Is Nothing OrElse mdi.IsDisposed Then
            Ui(Sub()
                   Assert.True(CtrPto.CR77LibLogin.CR_fLogin(), "sign-in failed")
                   mdi = CtrPto.My.MyProject.Forms.MDIPonto
                   mdi.Show()
               End Sub)
            iniciado = True
        End If
        Return mdi
    End Function

    ''' <summary>The user picks company 0001 in the picker of the main window, once.</summary>
    Public Sub EscolheEmpresa()
        Dim mdi = Principal()
        If CtrPto.CR77Lib.P_EmpHorar <> "" Then Return
        Ui(Sub()
               For i As Integer = 0 To mdi.cbEmpresa.Items.Count - 1
                   If CStr(mdi.cbEmpresa.Items(i)).StartsWith("0001") Then mdi.cbEmpresa.ListIndex = i
               Next
           End Sub)
    End Sub

    ''' <summary>The screen's Imprimir key of its toolbar, pressed.</summary>
    Public Sub Imprime(ByVal tela As Form)
        Ui(Sub()
               Dim barra As Control = CallByName(tela, "CRTBAR1", CallType.Get)
               barra.Controls.OfType(Of ToolStrip)().First().Items.OfType(Of ToolStripButton)().First(Function(i) i.ToolTipText = "Imprimir").PerformClick()
           End Sub)
        Espera(300)
    End Sub

    ''' <summary>
    ''' The report stand-in's last record of this program written since antes (its report files lie
    ''' under the program's folder; other programs share the folder of the records).
    ''' </summary>
    Public Function Registro(ByVal antes As Date) As String
        Dim pasta = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Relatorios")
        Dim a = IO.Directory.GetFiles(CtrPto.CR77LibLogin.HSIS.DiretorioTemp, "Relatorio_*.txt").Where(Function(f) IO.File.GetLastWriteTime(f) >= antes AndAlso IO.File.ReadAllText(f).Contains(pasta)).OrderBy(Function(f) IO.File.GetLastWriteTime(f)).LastOrDefault()
        Assert.True(a IsNot Nothing, "nenhum relatório registrado: " & String.Join(" | ", Mensagens))
        Return IO.File.ReadAllText(a)
    End Function

    ''' <summary>The first field of the first row of a query, or Nothing when there is no row.</summary>
    Public Function Valor(ByVal sql As String) As Object
        Dim rs = Programa.Sql(sql)
        If rs.EOF Then Return Nothing
        Return rs.Fields(0).Value
    End Function

    ''' <summary>Runs a SQL statement on the program's own connection (HSIS.BDConexao).</summary>
    Public Function Sql(comando As String) As ADODB.Recordset
        Principal()
        Dim rs As ADODB.Recordset = Nothing
        Ui(Sub() rs = CtrPto.CR77LibLogin.HSIS.BDConexao.Execute(comando))
        Return rs
    End Function

End Module
