' Stand-in for the maker's CFEGLLookup library. The real regionalisation tables can't be had, so
' SubAreaNumber is only the number of the 1 degree by 1 degree cell that the point falls in.
Namespace CFEGLLookup

    Public Class GeoDat
        Public SubAreaNumber As Integer = 0
    End Class

    Public Class CFEGLLookup
        ''' <summary>
        ''' Cells are numbered from 1 at 90N 180W, eastward along each row and row by row southward.
        ''' </summary>
        Public Function LookUpAll(ByVal Latitude As Double, ByVal Longitude As Double, ByVal Flag As Boolean) As GeoDat
            Dim iRow As Integer = Math.Min(179, CInt(Math.Floor(90 - Latitude)))
            Dim iCol As Integer = Math.Min(359, CInt(Math.Floor(Longitude + 180)))
            Return New GeoDat With {.SubAreaNumber = iRow * 360 + iCol + 1}
        End Function
    End Class

End Namespace
