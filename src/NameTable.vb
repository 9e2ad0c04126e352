''' <summary>
''' Builds two lists of colour names once, in the constructor. The first is a 256-slot array holding
''' 148 names in a fixed order: 140 named colours such as AliceBlue, followed by 8 system colour
''' names. The second is a 148-slot sorted copy of those names. Both getters return the arrays
''' themselves, so a caller that changes an element changes what every later caller sees.
''' </summary>
Friend NotInheritable Class NameTable
    ' **************************************************************************************

    Public Sub New()

        ' This gives indices 0 to 255, but only 0 to 147 are filled, so slots 148 to 255 stay
        ' Nothing.
        ReDim m_Colors(255)
        ' ReDim takes the upper bound, so this gives exactly 148 slots, one for each filled entry
        ' of m_Colors.
        ReDim m_Names(147)

        ' Must run after both ReDims, because it writes into both arrays.
        PrivateConstants()

    End Sub

#Region "Properties"

    ' **************************************************************************************

    Public Function GetRawNames() As String()

        ' Includes the 108 trailing Nothing slots (256 minus 148), so code that walks it has to
        ' skip or stop at those entries.
        Return m_Colors

    End Function

    ' **************************************************************************************

    Public Function GetSortedNames() As String()

        ' Sorted, with no empty slots. System names such as Control fall among the others
        ' alphabetically rather than at the end.
        Return m_Names

    End Function

    ' **************************************************************************************

#End Region

#Region "Constants"

    ''' <summary>
    ''' Fills the raw array in a fixed order, then copies the filled part into m_Names and sorts it.
    ''' </summary>
    Private Sub PrivateConstants()

        'Long String Is Too Slow for Loading Array members - Start
        m_Colors(0) = "AliceBlue"
        m_Colors(1) = "AntiqueWhite"
        m_Colors(2) = "Aqua"
        m_Colors(3) = "Aquamarine"
        m_Colors(4) = "Azure"
        m_Colors(5) = "Beige"
        m_Colors(6) = "Bisque"
        m_Colors(7) = "Black"
        m_Colors(8) = "BlanchedAlmond"
        m_Colors(9) = "Blue"
        m_Colors(10) = "BlueViolet"
        m_Colors(11) = "Brown"
        m_Colors(12) = "BurlyWood"
        m_Colors(13) = "CadetBlue"
        m_Colors(14) = "Chartreuse"
        m_Colors(15) = "Chocolate"
        m_Colors(16) = "Coral"
        m_Colors(17) = "CornflowerBlue"
        m_Colors(18) = "Cornsilk"
        m_Colors(19) = "Crimson"
        m_Colors(20) = "Cyan"
        m_Colors(21) = "DarkBlue"
        m_Colors(22) = "DarkCyan"
        m_Colors(23) = "DarkGoldenrod"
        m_Colors(24) = "DarkGray"
        m_Colors(25) = "DarkGreen"
        m_Colors(26) = "DarkKhaki"
        m_Colors(27) = "DarkMagenta"
        m_Colors(28) = "DarkOliveGreen"
        m_Colors(29) = "DarkOrange"
        m_Colors(30) = "DarkOrchid"
        m_Colors(31) = "DarkRed"
        m_Colors(32) = "DarkSalmon"
        m_Colors(33) = "DarkSeaGreen"
        m_Colors(34) = "DarkSlateBlue"
        m_Colors(35) = "DarkSlateGray"
        m_Colors(36) = "DarkTurquoise"
        m_Colors(37) = "DarkViolet"
        m_Colors(38) = "DeepPink"
        m_Colors(39) = "DeepSkyBlue"
        m_Colors(40) = "DimGray"
        m_Colors(41) = "DodgerBlue"
        m_Colors(42) = "Firebrick"
        m_Colors(43) = "FloralWhite"
        m_Colors(44) = "ForestGreen"
        m_Colors(45) = "Fuchsia"
        m_Colors(46) = "Gainsboro"
        m_Colors(47) = "GhostWhite"
        m_Colors(48) = "Gold"
        m_Colors(49) = "Goldenrod"
        m_Colors(50) = "Gray"
        m_Colors(51) = "Green"
        m_Colors(52) = "GreenYellow"
        m_Colors(53) = "Honeydew"
        m_Colors(54) = "HotPink"
        m_Colors(55) = "IndianRed"
        m_Colors(56) = "Indigo"
        m_Colors(57) = "Ivory"
        m_Colors(58) = "Khaki"
        m_Colors(59) = "Lavender"
        m_Colors(60) = "LavenderBlush"
        m_Colors(61) = "LawnGreen"
        m_Colors(62) = "LemonChiffon"
        m_Colors(63) = "LightBlue"
        m_Colors(64) = "LightCoral"
        m_Colors(65) = "LightCyan"
        m_Colors(66) = "LightGoldenrodYellow"
        m_Colors(67) = "LightGray"
        m_Colors(68) = "LightGreen"
        m_Colors(69) = "LightPink"
        m_Colors(70) = "LightSalmon"
        m_Colors(71) = "LightSeaGreen"
        m_Colors(72) = "LightSkyBlue"
        m_Colors(73) = "LightSlateGray"
        m_Colors(74) = "LightSteelBlue"
        m_Colors(75) = "LightYellow"
        m_Colors(76) = "Lime"
        m_Colors(77) = "LimeGreen"
        m_Colors(78) = "Linen"
        m_Colors(79) = "Magenta"
        m_Colors(80) = "Maroon"
        m_Colors(81) = "MediumAquamarine"
        m_Colors(82) = "MediumBlue"
        m_Colors(83) = "MediumOrchid"
        m_Colors(84) = "MediumPurple"
        m_Colors(85) = "MediumSeaGreen"
        m_Colors(86) = "MediumSlateBlue"
        m_Colors(87) = "MediumSpringGreen"
        m_Colors(88) = "MediumTurquoise"
        m_Colors(89) = "MediumVioletRed"
        m_Colors(90) = "MidnightBlue"
        m_Colors(91) = "MintCream"
        m_Colors(92) = "MistyRose"
        m_Colors(93) = "Moccasin"
        m_Colors(94) = "NavajoWhite"
        m_Colors(95) = "Navy"
        m_Colors(96) = "OldLace"
        m_Colors(97) = "Olive"
        m_Colors(98) = "OliveDrab"
        m_Colors(99) = "Orange"
        m_Colors(100) = "OrangeRed"
        m_Colors(101) = "Orchid"
        m_Colors(102) = "PaleGoldenrod"
        m_Colors(103) = "PaleGreen"
        m_Colors(104) = "PaleTurquoise"
        m_Colors(105) = "PaleVioletRed"
        m_Colors(106) = "PapayaWhip"
        m_Colors(107) = "PeachPuff"
        m_Colors(108) = "Peru"
        m_Colors(109) = "Pink"
        m_Colors(110) = "Plum"
        m_Colors(111) = "PowderBlue"
        m_Colors(112) = "Purple"
        m_Colors(113) = "Red"
        m_Colors(114) = "RosyBrown"
        m_Colors(115) = "RoyalBlue"
        m_Colors(116) = "SaddleBrown"
        m_Colors(117) = "Salmon"
        m_Colors(118) = "SandyBrown"
        m_Colors(119) = "SeaGreen"
        ' Capitalised like every other entry; a case-sensitive lookup must match it as stored.
        m_Colors(120) = "SeaShell"
        m_Colors(121) = "Sienna"
        m_Colors(122) = "Silver"
        m_Colors(123) = "SkyBlue"
        m_Colors(124) = "SlateBlue"
        m_Colors(125) = "SlateGray"
        m_Colors(126) = "Snow"
        m_Colors(127) = "SpringGreen"
        m_Colors(128) = "SteelBlue"
        m_Colors(129) = "Tan"
        m_Colors(130) = "Teal"
        m_Colors(131) = "Thistle"
        m_Colors(132) = "Tomato"
        m_Colors(133) = "Turquoise"
        m_Colors(134) = "Violet"
        m_Colors(135) = "Wheat"
        m_Colors(136) = "White"
        m_Colors(137) = "WhiteSmoke"
        m_Colors(138) = "Yellow"
        m_Colors(139) = "YellowGreen"
        ' From here to index 147, the names are system colours rather than fixed named colours.
        m_Colors(140) = "ButtonFace"
        m_Colors(141) = "ButtonHighlight"
        m_Colors(142) = "ButtonShadow"
        m_Colors(143) = "Control"
        m_Colors(144) = "ControlDark"
        m_Colors(145) = "ControlDarkDark"
        m_Colors(146) = "ControlLight"
        m_Colors(147) = "ControlLightLight"

        ' Walks all 256 raw slots. The check below lets only indices 0 to 147 through, which keeps
        ' every write inside m_Names.
        For i As Integer = 0 To m_Colors.Length - 1
            ' Unfilled slots are Nothing and fail this test, so they are skipped.
            If m_Colors(i) <> Nothing Then
                ' Uses the same index in both arrays, so before sorting m_Names is a straight copy
                ' of the filled part of m_Colors.
                m_Names(i) = m_Colors(i)
            End If
        Next

        ' Sorts in place with the default string comparer, which is culture-aware. After the sort,
        ' an index in m_Names no longer matches the same index in m_Colors.
        Array.Sort(m_Names)
    End Sub
    ' **************************************************************************************

#End Region

#Region "Fields"

    ''' <summary>
    ''' Raw names in insertion order; each name's index is fixed by PrivateConstants.
    ''' </summary>
    Private m_Colors() As String

    ''' <summary>
    ''' Has no spare capacity, so adding a colour means raising this ReDim bound as well as filling
    ''' a new slot in m_Colors.
    ''' </summary>
    Private m_Names() As String


#End Region

End Class
