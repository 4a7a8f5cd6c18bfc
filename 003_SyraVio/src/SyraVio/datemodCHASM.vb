Namespace SyraVio
    Public Module datemodCHASM
        Public Function AddMonths(months As Integer, value As Date) As Date
            Return value.AddMonths(months)
        End Function

        ''' <summary>
        ''' Calendar months from first to second (month boundaries crossed).
        ''' </summary>
        Public Function MonthDiff(first As Date, second As Date) As Integer
            Return CInt(DateDiff(DateInterval.Month, first, second))
        End Function
    End Module
End Namespace
