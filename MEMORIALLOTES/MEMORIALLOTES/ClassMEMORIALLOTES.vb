' Registers the MEMORIALLOTES command, which opens FormMEMORIALLOTES as a dialog; the load and
' unload hooks do nothing.
Imports GrxCAD.Runtime
Imports GrxCAD.DatabaseServices
Imports GrxCAD.ApplicationServices
Imports GrxCAD.EditorInput
Imports GrxCAD.Geometry

Public Class ClassMEMORIALLOTES
    Implements IExtensionApplication

    Sub Initialize() Implements IExtensionApplication.Initialize

    End Sub

    Sub Terminate() Implements IExtensionApplication.Terminate

    End Sub
    <CommandMethod("MEMORIALLOTES")>
    Public Sub NewCmd1()

        Dim frm As New FormMEMORIALLOTES
        ' Shown modally through the host application, so the command waits until the form closes.
        Application.ShowModalDialog(frm)


    End Sub
End Class
