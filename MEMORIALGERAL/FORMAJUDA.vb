''' <summary>
''' When loaded, the form shows a memorial text file from the folder held in the shared VSXDRV,
''' which is expected to end with a separator. If both MEMORIAL.TXT and 5MEMORIAL.TXT exist,
''' 5MEMORIAL.TXT is read because it is checked second. If neither exists, the box is left empty.
''' Each line is read through file number 5 and appended with a newline. The back button closes the
''' form.
''' </summary>
Friend Class FORMAJUDA
    Inherits System.Windows.Forms.Form
    Private Sub CMDVOLTAR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMDVOLTAR.Click
        Close()
    End Sub

    Private Sub FORMAJUDA_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' DEFINE AS SAIDAS DO DOS TEXTOS GRAVADOS
        Dim SAIDA_MEMORIAL As String = VSXDRV & "MEMORIAL.TXT"
        Dim SAIDA_5MEMORIAL As String = VSXDRV & "5MEMORIAL.TXT"
        Dim LimpaMEMORIAL, SAIDA_LEITURA As String

        'IDENTIFICA QUAL DA SAIDAS SERA LIDA
        LimpaMEMORIAL = ""
        If IO.File.Exists(SAIDA_MEMORIAL) Then
            LimpaMEMORIAL = SAIDA_MEMORIAL
        End If
        If IO.File.Exists(SAIDA_5MEMORIAL) Then
            LimpaMEMORIAL = SAIDA_5MEMORIAL
        End If

        RichTextBox1.Text = ""

        If LimpaMEMORIAL = "" Then Exit Sub

        FileOpen(5, LimpaMEMORIAL, OpenMode.Input)
        While Not EOF(5)
            SAIDA_LEITURA = LineInput(5)
            Me.RichTextBox1.Text = RichTextBox1.Text & SAIDA_LEITURA & vbNewLine
        End While
        FileClose(5)
    End Sub
End Class
