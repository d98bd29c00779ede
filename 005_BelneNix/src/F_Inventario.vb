Imports MySql.Data.MySqlClient
Imports BelneNix.EsportazioneVariabiliClientServer
Imports BelneNix.ModuloFunzioniInventario

Partial Public Class F_Inventario

    Dim Modificato As Boolean
    Dim RegistrazioneCompletata As Boolean
    Dim PrimaRigaVisualizzata As Integer
    Dim RigaSelezionata As Integer

    ''' <summary>
    ''' Variabile che mi serve quando devo Sospendere l'inventario, quadnto viene impostata a True la stampa di inventario
    ''' stampa solo le righe con qta maggiore di zero.
    ''' </summary>
    Public StampaSoloQtaMaggioriDiZero As Boolean

    ''' <summary>
    ''' InitializeComponent creates the designer controls, so code using Griglia or other controls
    ''' must come after it.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
