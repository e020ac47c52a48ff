''' <summary>
''' Layout helpers that the forms share when they scale their 96 DPI design sizes.
''' </summary>
Module GUIEffects

    ''' <summary>
    ''' Returns the form's DPI as a share of base, that is base × DpiX / 96. At 144 DPI a base of
    ''' 100 gives 150.
    ''' </summary>
    Public Function dpicalc(ByVal form As Form, ByVal base As Double) As Double
        Using g As Graphics = form.CreateGraphics()
            Return base * g.DpiX / 96
        End Using
    End Function

End Module
