Imports Microsoft.Win32

Module ModMEMORIAL
    'declarações globais

    Public I As Short

    'declaração do registro
    'Microsoft grava todos os softwares em CU, nós vamos gravar em LM
    Public MICREG As String = "Software\\Valnero"
    Public MGEREG As String = "Software\\Valnero\\\\MEMORIALGERAL"

    Public K_MICREG As RegistryKey
    Public K_MGEREG As RegistryKey

    Public FLAGOK As Boolean

    'BANCO USADO PELA APLICAÇÃO(100%VB)
    Public VSXIDE As String
    Public VSXIDEV As String
    Public VSXDRV As String
    Public VSXDRVT As String
    Public VSXIDELIC As String


    Public VIXTIPO As Short

    'string de conexão
    Public VSXMEARQ As String
    Public VSXMEARQT As String

    Public VIXMEARQT As Short

    Public NOMEARQ As String

    Public Function CONVNUMMIL(ByVal VV As Double, ByVal DD As Integer) As String

        ' Example: VV 1234.5 with DD 2 gives "1.234,50".
        CONVNUMMIL = VV.ToString("N" & DD, Globalization.CultureInfo.CreateSpecificCulture("pt-BR"))


    End Function
    Public Function CONVSTRMIL(ByVal VV As String, ByVal DD As Integer) As String

        ' Val ignores culture. It reads digits with a period as decimal and stops at the first
        ' other character, so "1.234,5" becomes 1.234. Empty text gives 0.
        CONVSTRMIL = Val(VV).ToString("N" & DD, Globalization.CultureInfo.CreateSpecificCulture("pt-BR"))


    End Function

End Module
