' Stand-in for the Jet SQL functions (Jet expression service) that the programs' statements call and
' SQLite has not: registered as SQLite functions through Mono.Data.Sqlite. Part of the Jet engine
' stand-in (JetMotore.vb). Dates are read from the stored 'yyyy-MM-dd HH:mm:ss' text and given back
' in it; Jet's True is -1.
Option Strict On
Option Explicit On

Imports System.Globalization
Imports Mono.Data.Sqlite

Namespace Global.StubJet

    Friend NotInheritable Class JetFunzioni
        Private Shared Registrate As Boolean

        Private Sub New()
        End Sub

        Friend Shared Sub Registra()
            If Registrate Then Return
            Registrate = True
            For Each t In {GetType(JetDateValue), GetType(JetYear), GetType(JetIsNull), GetType(JetFirst)}
                SqliteFunction.RegisterFunction(t)
            Next
        End Sub

        Friend Shared Function Data(v As Object, ByRef d As DateTime) As Boolean
            Return JetValori.ProvaData(v, d)
        End Function
    End Class

    ''' <summary>DateValue(x): the date part of a date or of a date text.</summary>
    <SqliteFunction(Name:="DateValue", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend NotInheritable Class JetDateValue
        Inherits SqliteFunction

        Public Overrides Function Invoke(args As Object()) As Object
            Dim d As DateTime
            If Not JetFunzioni.Data(args(0), d) Then Return DBNull.Value
            Return JetValori.TestoData(d.Date)
        End Function
    End Class

    ''' <summary>Year(x).</summary>
    <SqliteFunction(Name:="Year", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend NotInheritable Class JetYear
        Inherits SqliteFunction

        Public Overrides Function Invoke(args As Object()) As Object
            Dim d As DateTime
            If Not JetFunzioni.Data(args(0), d) Then Return DBNull.Value
            Return CLng(d.Year)
        End Function
    End Class

    ''' <summary>IsNull(x): True (-1) when x is Null (the statement says JetIsNull: ISNULL is an SQLite
    ''' keyword).</summary>
    <SqliteFunction(Name:="JetIsNull", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend NotInheritable Class JetIsNull
        Inherits SqliteFunction

        Public Overrides Function Invoke(args As Object()) As Object
            Return If(args(0) Is Nothing OrElse TypeOf args(0) Is DBNull, -1L, 0L)
        End Function
    End Class

    ''' <summary>First(x): the value of the first row of the group.</summary>
    <SqliteFunction(Name:="First", Arguments:=1, FuncType:=FunctionType.Aggregate)>
    Friend NotInheritable Class JetFirst
        Inherits SqliteFunction

        Public Overrides Sub [Step](args As Object(), stepNumber As Integer, ByRef contextData As Object)
            If contextData Is Nothing Then contextData = New Object() {args(0)}
        End Sub

        Public Overrides Function Final(contextData As Object) As Object
            If contextData Is Nothing Then Return DBNull.Value
            Return If(DirectCast(contextData, Object())(0), DBNull.Value)
        End Function
    End Class

End Namespace
