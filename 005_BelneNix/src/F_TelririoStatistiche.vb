' Declares part of F_TelririoStatistiche: one Boolean flag and a constructor that calls
' InitializeComponent.
Imports System.Data.DataTable
Imports MySql.Data.MySqlClient
Imports System.Drawing.Printing
Imports ActiveReports
Imports ActiveReports.Export.Pdf.Section
Imports System.Math
Imports BelneNix.C_Utility

Partial Public Class F_TelririoStatistiche
    ''' <summary>
    ''' Starts as False, as every Boolean field does.
    ''' </summary>
    Private NonFareSelectChangeCodiceDocumento As Boolean

    ''' <summary>
    ''' This attribute lets the debugger step over the constructor.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
