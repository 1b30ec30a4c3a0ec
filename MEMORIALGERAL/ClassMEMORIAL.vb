' Registers the MEMORIALGERAL command in ZwCAD, which opens FormMEMORIAL modally. Clicking its
' generate button runs a handler that stores the active drawing's folder in the shared VSXDRV and
' then opens FORMAJUDA, which reads its files from that folder.
Imports ZwSoft.ZwCAD.Runtime
Imports ZwSoft.ZwCAD.Geometry
Imports ZwSoft.ZwCAD.DatabaseServices
Imports ZwSoft.ZwCAD.ApplicationServices
Imports ZwSoft.ZwCAD.EditorInput

Public Class ClassMEMORIAL
    Implements IExtensionApplication

#Region "Eventos da interface"
    Private Sub Initialize() Implements IExtensionApplication.Initialize
    End Sub
    Private Sub Terminate() Implements IExtensionApplication.Terminate
    End Sub
#End Region

#Region "Comandos"
    <CommandMethod("MEMORIALGERAL")> Public Sub NewCmd1()
        Dim FRM As New FormMEMORIAL()
        ' DEPOIS DE GERAR O MEMORIAL, MOSTRA O TEXTO GRAVADO NA PASTA DO DESENHO
        AddHandler FRM.CMDGERARMEMORIALDOCLSP.Click, Sub()
                                                          ' VSXDRV must be set before FORMAJUDA loads; for a
                                                          ' drawing named D\a.dwg it becomes D plus the
                                                          ' separator.
                                                          VSXDRV = IO.Path.GetDirectoryName(Application.DocumentManager.MdiActiveDocument.Name) & IO.Path.DirectorySeparatorChar
                                                          Application.ShowModalDialog(New FORMAJUDA())
                                                      End Sub
        Application.ShowModalDialog(FRM)
    End Sub
#End Region

End Class
