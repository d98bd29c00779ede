' Configurazioni opened from the main window's menu, as the user does.
Imports System.Drawing
Imports System.Windows.Forms

<Collection("BelneNix")>
Public Class ConfigurazioniTests
    Inherits SessioneBelneNix

    Public Sub New(ByVal appData As AppDataBelneNix)
        MyBase.New(appData)
    End Sub

    <Fact>
    Public Sub GrigliaEnasarcoMostrataQuandoLaGestioneSiAbilita()
        Assert.Empty(Messaggi(AddressOf Accedi))
        Controllo(Of ToolStripMenuItem)(Modulo(Of BelneNix.F_PrimoAvvio)(), "Configurazioni").PerformClick()
        Application.DoEvents()
        Dim configurazioni = Modulo(Of BelneNix.F_Configurazioni)()
        ' Parametri (Enasarco off when the form opened), then the option ticked
        Controllo(Of TabControl)(configurazioni, "TabControl1").SelectedIndex = 1
        Application.DoEvents()
        Controllo(Of CheckBox)(configurazioni, "AbilitaGestioneEnasarco").Checked = True
        Application.DoEvents()

        ' the grid's window is in its group's, where the grid stands (not parked out of sight)
        Dim griglia = Controllo(Of DataGridView)(configurazioni, "GrigliaEnasarco")
        Assert.Equal(griglia.Parent.PointToScreen(griglia.Location), griglia.PointToScreen(Point.Empty))
    End Sub

End Class
