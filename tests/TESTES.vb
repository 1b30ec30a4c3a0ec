Imports System.IO
Imports System.Windows.Forms
Imports MEMORIALGERAL
Imports MEMORIALLOTES.MEMORIALLOTES
Imports Xunit

Public Class TESTES
    Implements IDisposable
    ''' <summary>
    ''' Each test gets its own random temp folder because xUnit builds a new instance of the class
    ''' per test, and Dispose removes the folder afterwards.
    ''' </summary>
    Private ReadOnly PASTA As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private ReadOnly MEMORIAL As String = Path.Combine(PASTA, "MEMORIAL.TXT")
    ''' <summary>
    ''' Each invocation builds a new command object before calling NewCmd1.
    ''' </summary>
    Private ReadOnly GERAL As Action = Sub() Call New ClassMEMORIAL().NewCmd1()
    Private ReadOnly LOTES As Action = Sub() Call New ClassMEMORIALLOTES().NewCmd1()
    ''' <summary>
    ''' Default step, used once the given steps run out.
    ''' </summary>
    Private ReadOnly FECHAR As Action(Of Form) = Sub(F) F.Close()

    ' O DESENHO ABERTO NO CAD: O TRIÂNGULO (100,100) (130,140) (160,100)
    Public Sub New()
        Directory.CreateDirectory(PASTA)
        File.WriteAllText(Path.Combine(PASTA, "DESENHO.TXT"), "100 100;130 140;160 100")
        ZwSoft.ZwCAD.ApplicationServices.Application.DocumentManager.Open(Path.Combine(PASTA, "DESENHO.TXT"))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The recursive delete also removes the memorial and data files the commands wrote during
        ' the test.
        Directory.Delete(PASTA, True)
    End Sub

    ' RODA O COMANDO; A CADA TIQUE, A JANELA DE CIMA RECEBE O PRÓXIMO PASSO, E DEPOIS É FECHADA
    Private Function RODAR(COMANDO As Action, ParamArray PASSOS() As Action(Of Form)) As String
        ' N advances only on ticks that found an open form, so ticks between dialogs do not use up
        ' steps.
        Dim N As Integer = 0
        Dim SAIDA As New StringWriter()
        ' Console output is captured so callers can check what the command printed, such as the
        ' analytic table.
        Console.SetOut(SAIDA)
        ' A Windows Forms timer ticks on the UI thread while the modal dialogs pump messages, so
        ' steps run during COMANDO. With two steps, tick 1 runs step 1, tick 2 runs step 2, and
        ' every later tick closes the topmost form.
        Using TMR As New Timer With {.Interval = 200}
            AddHandler TMR.Tick, Sub()
                                     If Application.OpenForms.Count = 0 Then Exit Sub
                                     Dim F As Form = Application.OpenForms(Application.OpenForms.Count - 1)
                                     N += 1
                                     ' BeginInvoke queues the step on the form rather than running
                                     ' it inside the tick handler.
                                     F.BeginInvoke(If(N <= PASSOS.Length, PASSOS(N - 1), FECHAR), F)
                                 End Sub
            TMR.Start()
            COMANDO()
        End Using
        Return SAIDA.ToString()
    End Function

    Private Shared Function CLICAR(BOTAO As String) As Action(Of Form)
        ' Searches the child controls recursively by name, so a missing button makes index 0
        ' throw.
        Return Sub(F) DirectCast(F.Controls.Find(BOTAO, True)(0), Button).PerformClick()
    End Function

    <Fact> Sub CONVNUMMIL_E_CONVSTRMIL()
        ' A dot groups the thousands and a comma marks the decimals, padded to the requested two
        ' places.
        Assert.Equal("1.234,50", CONVNUMMIL(1234.5, 2))
        Assert.Equal("1,23", CONVSTRMIL("1.234,5", 2))
        Assert.Equal("0,00", CONVSTRMIL("", 2))
    End Sub

    <Fact> Sub MEMORIALGERAL_E_MEMORIALLOTES_MOSTRAM_O_FORMULARIO_MODAL()
        For Each COMANDO In {GERAL, LOTES}
            Dim FRM As Form = Nothing
            ' The step keeps the form only if it was shown modally. FECHAR closes it afterwards,
            ' which is why Visible is false at the check.
            RODAR(COMANDO, Sub(F) If F.Modal Then FRM = F)
            Assert.IsType(Of MEMORIALLOTEURB.FormMEMORIAL)(FRM)
            Assert.False(FRM.Visible)
        Next
    End Sub

    <Fact> Sub GERAR_MEMORIAL_DA_POLILINHA_SELECIONADA()
        Console.SetIn(New StringReader("1"))
        ' Tick 1 selects the polyline, tick 2 generates the memorial, and later ticks close the
        ' dialog.
        RODAR(LOTES, CLICAR("CMDSELECIONARPOLILINHA"), CLICAR("CMDGERARMEMORIALDOCLSP"))
        Dim TEXTO As String = File.ReadAllText(MEMORIAL)
        ' From P1 (100,100) to P2 (130,140): dx is 30 and dy is 40, so the distance is 50 and the
        ' azimuth is atan(30/40) = 36°52'12". The area is 60 × 40 / 2 = 1200 and the perimeter is
        ' 50 + 50 + 60 = 160.
        Assert.Contains("DESTE, SEGUE COM AZIMUTE DE 36°52'12"" E DISTÂNCIA DE 50,00 M ATÉ O VÉRTICE P2, DE COORDENADAS E 130,000 E N 140,000;" & Environment.NewLine, TEXTO)
        Assert.Contains("ÁREA: 1.200,00 M²", TEXTO)
        Assert.Contains("PERÍMETRO: 160,00 M", TEXTO)
    End Sub

    <Fact> Sub SEM_VERTICES_NADA_E_GRAVADO_E_A_SELECAO_CANCELADA_NAO_MUDA_OS_VERTICES()
        Dim GRAVOU As Boolean = True
        ' The first selection reads 1 and the second reads X. The later memorial still reaching P3
        ' shows that the first selection's vertices were kept.
        Console.SetIn(New StringReader("1" & vbLf & "X" & vbLf))
        ' PASTA already holds DESENHO.TXT, so more than one file means that saving or generating
        ' wrote something with no vertices.
        RODAR(LOTES, CLICAR("CMDSALVARDADOS"), FECHAR, CLICAR("CMDGERARMEMORIALDOCLSP"), FECHAR, Sub(F) GRAVOU = Directory.GetFiles(PASTA).Length > 1,
              CLICAR("CMDSELECIONARPOLILINHA"), CLICAR("CMDSELECIONARPOLILINHA"), CLICAR("CMDGERARMEMORIALDOCLSP"))
        Assert.False(GRAVOU)
        Assert.Contains("ATÉ O VÉRTICE P3", File.ReadAllText(MEMORIAL))
    End Sub

    <Fact> Sub QUADRO_ANALITICO_NA_LINHA_DE_COMANDO()
        Console.SetIn(New StringReader("1"))
        Dim SAIDA As String = RODAR(LOTES, CLICAR("CMDSELECIONARPOLILINHA"), CLICAR("CMDQUADROANALITICO"))
        ' From P2 (130,140) to P3 (160,100): dx is 30 and dy is -40, so the azimuth is 180° −
        ' 36°52'12" = 143°07'48" and the distance is 50.
        Assert.Contains(vbLf & "P2             130,000        140,000    143°07'48""       50,00" & vbLf, SAIDA)
    End Sub

    <Fact> Sub SALVAR_E_ABRIR_DADOS_DAO_O_MESMO_MEMORIAL()
        Console.SetIn(New StringReader("1"))
        RODAR(LOTES, CLICAR("CMDSELECIONARPOLILINHA"), CLICAR("CMDGERARMEMORIALDOCLSP"), CLICAR("CMDSALVARDADOS"))
        Dim ANTES As String = File.ReadAllText(MEMORIAL)
        ' Deleting the memorial means the second run's file can come only from the reopened data.
        File.Delete(MEMORIAL)
        RODAR(LOTES, CLICAR("CMDABRIRDADOS"), CLICAR("CMDGERARMEMORIALDOCLSP"))
        Assert.Equal(ANTES, File.ReadAllText(MEMORIAL))
    End Sub

    <Fact> Sub FORMAJUDA_MOSTRA_O_MEMORIAL_GERADO()
        Dim TEXTO As String = Nothing
        Console.SetIn(New StringReader("1"))
        RODAR(GERAL, CLICAR("CMDSELECIONARPOLILINHA"), CLICAR("CMDGERARMEMORIALDOCLSP"), Sub(F) TEXTO = F.Controls("RichTextBox1").Text, CLICAR("CMDVOLTAR"))
        ' Line breaks are normalised before comparing the file with the text box.
        Assert.Equal(File.ReadAllText(MEMORIAL).Replace(Environment.NewLine, vbNewLine), TEXTO)
    End Sub

    <Fact> Sub FORMAJUDA_PREFERE_5MEMORIAL_E_FICA_VAZIO_SEM_MEMORIAL()
        Dim TEXTOS As New List(Of String)
        Dim LER As Action(Of Form) = Sub(F) TEXTOS.Add(F.Controls("RichTextBox1").Text)
        RODAR(GERAL, CLICAR("CMDGERARMEMORIALDOCLSP"), FECHAR, LER)
        File.WriteAllText(Path.Combine(PASTA, "5MEMORIAL.TXT"), "A" & vbNewLine & "B")
        Console.SetIn(New StringReader("1"))
        RODAR(GERAL, CLICAR("CMDSELECIONARPOLILINHA"), CLICAR("CMDGERARMEMORIALDOCLSP"), LER)
        ' The box is empty when there is no memorial. When 5MEMORIAL.TXT exists, its content plus
        ' a trailing line break is shown instead of the generated memorial.
        Assert.Equal({"", "A" & vbNewLine & "B" & vbNewLine}, TEXTOS)
    End Sub
End Class
