' Part of the Jet stand-in: Jet's date functions as SQLite functions. Dates are stored as
' yyyy-MM-dd HH:mm:ss text, which sorts as dates and reads back as Date values from DATETIME
' columns; JETDATE turns text in the current culture into that form (the schema's triggers).
Imports System.Globalization
Imports Mono.Data.Sqlite

Friend Module JetFunctions

    Private Registered As Boolean

    Public Sub Register()
        If Registered Then Return
        Registered = True
        For Each FunctionType As Type In GetType(JetFunctions).Assembly.GetTypes()
            If FunctionType.IsSubclassOf(GetType(SqliteFunction)) AndAlso Not FunctionType.IsAbstract Then SqliteFunction.RegisterFunction(FunctionType)
        Next
    End Sub

    ''' <summary>The date in a value, or Nothing for NULL and for text that is no date.</summary>
    Public Function ToDate(ByVal Value As Object) As Date?
        If TypeOf Value Is Date Then Return CDate(Value)
        If Value Is Nothing OrElse TypeOf Value Is DBNull Then Return Nothing
        Dim Result As Date
        If Date.TryParseExact(CStr(Value), "yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture, DateTimeStyles.None, Result) Then Return Result
        If Date.TryParse(CStr(Value), CultureInfo.CurrentCulture, DateTimeStyles.None, Result) Then Return Result
        Return Nothing
    End Function

    Public Function Stored(ByVal Value As Date) As String
        Return Value.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)
    End Function

    ''' <summary>Applies a date part function, giving NULL for NULL or no date.</summary>
    Public Function Part(ByVal Value As Object, ByVal Selector As Func(Of Date, Object)) As Object
        Dim Found As Date? = ToDate(Value)
        If Found.HasValue Then Return Selector(Found.Value)
        Return DBNull.Value
    End Function

End Module

<SqliteFunction(Name:="JETDATE", Arguments:=1, FuncType:=FunctionType.Scalar)>
Friend Class JetDateFunction
    Inherits SqliteFunction
    Public Overrides Function Invoke(ByVal args() As Object) As Object
        Dim Found As Date? = ToDate(args(0))
        If Found.HasValue Then Return Stored(Found.Value)
        Return args(0)
    End Function
End Class

<SqliteFunction(Name:="NOW", Arguments:=0, FuncType:=FunctionType.Scalar)>
Friend Class NowFunction
    Inherits SqliteFunction
    Public Overrides Function Invoke(ByVal args() As Object) As Object
        ' Gives the current local time as yyyy-MM-dd HH:mm:ss text, so fractions of a second are
        ' dropped, whereas Jet's Now gives a Date/Time value.
        Return Stored(Now)
    End Function
End Class

<SqliteFunction(Name:="DATEDIFF", Arguments:=3, FuncType:=FunctionType.Scalar)>
Friend Class DateDiffFunction
    Inherits SqliteFunction
    Public Overrides Function Invoke(ByVal args() As Object) As Object
        Dim First As Date? = ToDate(args(1))
        Dim Second As Date? = ToDate(args(2))
        If Not First.HasValue OrElse Not Second.HasValue Then Return DBNull.Value
        Return DateDiff(CStr(args(0)), First.Value, Second.Value)
    End Function
End Class

<SqliteFunction(Name:="DATEADD", Arguments:=3, FuncType:=FunctionType.Scalar)>
Friend Class DateAddFunction
    Inherits SqliteFunction
    Public Overrides Function Invoke(ByVal args() As Object) As Object
        If TypeOf args(1) Is DBNull Then Return DBNull.Value
        Return Part(args(2), Function(d) Stored(DateAdd(CStr(args(0)), CDbl(args(1)), d)))
    End Function
End Class

' Day, Month, Year, Hour, Minute and Second: the date's part as VB's DatePart gives it.
Friend MustInherit Class DatePartFunction
    Inherits SqliteFunction
    Private ReadOnly Interval As String
    Protected Sub New(ByVal Interval As String)
        Me.Interval = Interval
    End Sub
    Public Overrides Function Invoke(ByVal args() As Object) As Object
        Return Part(args(0), Function(d) DatePart(Interval, d))
    End Function
End Class

<SqliteFunction(Name:="DAY", Arguments:=1, FuncType:=FunctionType.Scalar)>
Friend Class DayFunction
    Inherits DatePartFunction
    Public Sub New()
        MyBase.New("d")
    End Sub
End Class

<SqliteFunction(Name:="MONTH", Arguments:=1, FuncType:=FunctionType.Scalar)>
Friend Class MonthFunction
    Inherits DatePartFunction
    Public Sub New()
        MyBase.New("m")
    End Sub
End Class

<SqliteFunction(Name:="YEAR", Arguments:=1, FuncType:=FunctionType.Scalar)>
Friend Class YearFunction
    Inherits DatePartFunction
    Public Sub New()
        MyBase.New("yyyy")
    End Sub
End Class

<SqliteFunction(Name:="HOUR", Arguments:=1, FuncType:=FunctionType.Scalar)>
Friend Class HourFunction
    Inherits DatePartFunction
    Public Sub New()
        MyBase.New("h")
    End Sub
End Class

<SqliteFunction(Name:="MINUTE", Arguments:=1, FuncType:=FunctionType.Scalar)>
Friend Class MinuteFunction
    Inherits DatePartFunction
    Public Sub New()
        MyBase.New("n")
    End Sub
End Class

<SqliteFunction(Name:="SECOND", Arguments:=1, FuncType:=FunctionType.Scalar)>
Friend Class SecondFunction
    Inherits DatePartFunction
    Public Sub New()
        MyBase.New("s")
    End Sub
End Class
