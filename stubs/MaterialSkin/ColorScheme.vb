' Stands in for MaterialSkin's ColorScheme, Primary, Accent and TextShade (Material Design palette colours).

Namespace MaterialSkin

    ''' <summary>Material Design primary palette colours, as &amp;HRRGGBB.</summary>
    Public Enum Primary
        BlueGrey200 = &HB0BEC5
        BlueGrey800 = &H37474F
        BlueGrey900 = &H263238
        Teal200 = &H80CBC4
        Teal700 = &H00796B
        Teal800 = &H00695C
        Indigo200 = &H9FA8DA
        Indigo500 = &H3F51B5
        Indigo700 = &H303F9F
    End Enum

    ''' <summary>Material Design accent palette colours (the A200 shades), as &amp;HRRGGBB.</summary>
    Public Enum Accent
        LightBlue200 = &H80D8FF
        DeepOrange200 = &HFF6E40
        Pink200 = &HFF4081
    End Enum

    ''' <summary>Text colour drawn on primary-coloured surfaces, as &amp;HRRGGBB.</summary>
    Public Enum TextShade
        WHITE = &HFFFFFF
        BLACK = &H212121
    End Enum

    ''' <summary>The colours the skin paints with.</summary>
    Public Class ColorScheme
        Friend ReadOnly PrimaryColor, DarkPrimaryColor, LightPrimaryColor, AccentColor, TextColor As Color

        ''' <summary>From palette values.</summary>
        Public Sub New(primary As Primary, darkPrimary As Primary, lightPrimary As Primary, accent As Accent, textShade As TextShade)
            Me.New(FromHex(primary), FromHex(darkPrimary), FromHex(lightPrimary), FromHex(accent), FromHex(textShade))
        End Sub

        ''' <summary>From VB RGB() values (red in the low byte).</summary>
        Public Sub New(primary As Integer, darkPrimary As Integer, lightPrimary As Integer, accent As Integer, textShade As TextShade)
            Me.New(ColorTranslator.FromWin32(primary), ColorTranslator.FromWin32(darkPrimary), ColorTranslator.FromWin32(lightPrimary),
                   ColorTranslator.FromWin32(accent), FromHex(textShade))
        End Sub

        Private Sub New(primary As Color, darkPrimary As Color, lightPrimary As Color, accent As Color, text As Color)
            PrimaryColor = primary
            DarkPrimaryColor = darkPrimary
            LightPrimaryColor = lightPrimary
            AccentColor = accent
            TextColor = text
        End Sub

        Private Shared Function FromHex(rgb As Integer) As Color
            Return Color.FromArgb(255, Color.FromArgb(rgb))
        End Function
    End Class

End Namespace
