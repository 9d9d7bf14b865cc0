' Stand-in for the Jet engine (see JetStandIn.vb): the Access functions of the program's SQL,
' registered in SQLite. Right is called as "Right"(...), since RIGHT is an SQLite keyword.
Imports System.Globalization
Imports Mono.Data.Sqlite

Namespace JetStandIn

    <SqliteFunction(Name:="IsNumeric", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Public Class JetIsNumeric
        Inherits SqliteFunction

        ''' <summary>
        ''' Text is read with the invariant culture and without thousands separators or currency
        ''' signs, so "1,5" counts as not numeric here and CLng rejects it. Access reads such text
        ''' by the system's regional settings.
        ''' </summary>
        Friend Shared Function Numero(ByVal v As Object, ByRef d As Decimal) As Boolean
            If v Is Nothing OrElse v Is DBNull.Value Then Return False
            Return Decimal.TryParse(Convert.ToString(v, CultureInfo.InvariantCulture).Trim, NumberStyles.Float, CultureInfo.InvariantCulture, d)
        End Function

        Public Overrides Function Invoke(args() As Object) As Object
            Return If(Numero(args(0), 0), -1, 0)
        End Function
    End Class

    <SqliteFunction(Name:="CLng", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Public Class JetCLng
        Inherits SqliteFunction

        Public Overrides Function Invoke(args() As Object) As Object
            Dim d As Decimal
            If args(0) Is DBNull.Value Then Return DBNull.Value
            If Not JetIsNumeric.Numero(args(0), d) Then Throw New InvalidCastException("Tipo di dati non corrispondente")
            Return Convert.ToInt64(Math.Round(d))
        End Function
    End Class

    <SqliteFunction(Name:="CInt", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Public Class JetCInt
        Inherits SqliteFunction

        Public Overrides Function Invoke(args() As Object) As Object
            Dim v As Object = New JetCLng().Invoke(args)
            If v Is DBNull.Value Then Return v
            Return CLng(Convert.ToInt16(v))
        End Function
    End Class

    <SqliteFunction(Name:="Mid", Arguments:=-1, FuncType:=FunctionType.Scalar)>
    Public Class JetMid
        Inherits SqliteFunction

        Public Overrides Function Invoke(args() As Object) As Object
            If args(0) Is DBNull.Value Then Return DBNull.Value
            Dim s As String = Convert.ToString(args(0), CultureInfo.InvariantCulture)
            If args.Length > 2 Then Return Microsoft.VisualBasic.Mid(s, CInt(args(1)), CInt(args(2)))
            Return Microsoft.VisualBasic.Mid(s, CInt(args(1)))
        End Function
    End Class

    <SqliteFunction(Name:="Len", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Public Class JetLen
        Inherits SqliteFunction

        Public Overrides Function Invoke(args() As Object) As Object
            If args(0) Is DBNull.Value Then Return DBNull.Value
            Return CLng(Convert.ToString(args(0), CultureInfo.InvariantCulture).Length)
        End Function
    End Class

    <SqliteFunction(Name:="Right", Arguments:=2, FuncType:=FunctionType.Scalar)>
    Public Class JetRight
        Inherits SqliteFunction

        Public Overrides Function Invoke(args() As Object) As Object
            If args(0) Is DBNull.Value Then Return DBNull.Value
            Return Microsoft.VisualBasic.Right(Convert.ToString(args(0), CultureInfo.InvariantCulture), CInt(args(1)))
        End Function
    End Class

End Namespace
