Module Corsivo

    ''' <summary>
    ''' The school cursive Ecolier_court (Debian package fonts-ecolier-court) at the given size and
    ''' style.
    ''' </summary>
    Public Function CaricaCorsivo(dimensione As Single, stile As FontStyle) As Font
        Return New Font("Ecolier_court", dimensione, stile)
    End Function
End Module
