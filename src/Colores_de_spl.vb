''' <summary>
''' Maps a sound pressure level to a display color through two shared lookup tables.
''' definicion_de_colores fills color_spl with 476 hand-set entries that run from dark blue at index
''' 0 through blue, cyan, green and yellow to pure red at 350, then a red that darkens up to 475.
''' defineColores2 copies that table into color_spl2 and repeats the entries in the green and
''' yellow-to-red stretches so those hues cover more indices. inicializar must run both, in that
''' order, before any lookup, because color_spl2 is built from color_spl and the index math scales
''' by numeroDeColorMaximo2. The main path is get_color_from_spl, which scales a level against
''' Config.minimoSplParaColores and Config.rangoDinamicoParaListaDeColoresSPL into an index of
''' color_spl2; get_color_from_spl_respald reads color_spl directly at ten entries per dB.
''' </summary>
Public Class Colores_de_spl
    ''' <summary>
    ''' Equals the last index of color_spl, but the code below uses the literal 475 instead of this
    ''' field, so changing it alone does not resize or re-bound anything.
    ''' </summary>
    Public Shared numeroDeColorMaximo As Integer = 475
    ''' <summary>
    ''' 476 entries, indices 0 to 475, each assigned by definicion_de_colores;
    ''' get_color_from_spl_respald clamps its index into this range.
    ''' </summary>
    Public Shared color_spl(475) As Color
    ''' <summary>
    ''' Count of entries written into color_spl2 and also its highest filled index, because
    ''' creaColor increments before writing and slot 0 stays empty. After one inicializar it is 208
    ''' + 3*49 + 4*134 + 85 = 976.
    ''' </summary>
    Public Shared numeroDeColorMaximo2 As Integer = 0
    ''' <summary>
    ''' 1001 slots, of which one build fills 1 to 976. The counter is never reset, so a second build
    ''' would continue at 977 and stop with an index error once it passes 1000.
    ''' </summary>
    Public Shared color_spl2(1000) As Color
    ''' <summary>
    ''' When True, get_indice_de_color_from_spl first snaps the level to the nearest multiple of
    ''' multiplodBParaRedondear, which turns the smooth gradient into bands.
    ''' </summary>
    Public Shared redondearAMultiploDB As Boolean = False
    Public Shared multiplodBParaRedondear As Double = 1 'si se redondea a multiplos de 5dB, seria 5
    Private Shared maximo_spl As Double = 0
    ''' <summary>
    ''' definicion_de_colores has to run first, since defineColores2 reads the colors it writes.
    ''' </summary>
    Public Shared Sub inicializar()
        definicion_de_colores()
        defineColores2()
    End Sub

    ''' <summary>
    ''' Copies color_spl into color_spl2 in four runs, repeating each entry a fixed number of times:
    ''' source indices 0 to 207 once, 208 to 256 three times, 257 to 390 four times and 391 to 475
    ''' once. With the linear level-to-index mapping used for color_spl2, a repeated entry covers
    ''' more dB, so the green through red part of the palette spans a larger share of the level
    ''' range than the blue part.
    ''' </summary>
    Public Shared Sub defineColores2()
        Dim col As Color
        ' 208 entries, written to color_spl2 indices 1 to 208.
        For i = 0 To 207
            col = color_spl(i)
            creaColor(col.R, col.G, col.B)
        Next
        ' Source indices 208 to 256, 49 entries, each written three times to fill 209 to 355.
        For i = 1 To 49
            ' Each creaColor call rebuilds the entry from its channels with alpha 255.
            col = color_spl(207 + i)
            creaColor(col.R, col.G, col.B)
            creaColor(col.R, col.G, col.B)
            creaColor(col.R, col.G, col.B)
        Next

        ' Source indices 257 to 390, 134 entries, each written four times to fill 356 to 891; this
        ' run covers yellow at 270 through pure red at 350.
        For i = 1 To 134
            col = color_spl(256 + i)
            creaColor(col.R, col.G, col.B)
            creaColor(col.R, col.G, col.B)
            creaColor(col.R, col.G, col.B)
            creaColor(col.R, col.G, col.B)
        Next
        ' Source indices 391 to 475, the darkening reds, once each, filling 892 to 976.
        For i = 1 To 85
            col = color_spl(390 + i)
            creaColor(col.R, col.G, col.B)
        Next
    End Sub

    ''' <summary>
    ''' Appends one opaque color at the next free index. The counter is bumped before the write, so
    ''' the first call fills index 1 and index 0 is never used; get_indice_de_color_from_spl relies
    ''' on this by clamping to at least 1.
    ''' </summary>
    Public Shared Sub creaColor(ByVal r As Integer, ByVal g As Integer, ByVal b As Integer)
        numeroDeColorMaximo2 = numeroDeColorMaximo2 + 1
        color_spl2(numeroDeColorMaximo2) = Color.FromArgb(255, r, g, b)
    End Sub

    ''' <summary>
    ''' Older lookup straight into color_spl at ten entries per dB above
    ''' Config.minimoSplParaColores, with no rounding option. Example with a minimum of 40: 65.34
    ''' gives 25.34, times 10 is 253.4, rounded to index 253. Math.Round here rounds halves to even,
    ''' so a level 25.25 dB above the minimum gives 252.5 and then index 252, not 253. Declared
    ''' without a return type, it returns Object.
    ''' </summary>
    Public Shared Function get_color_from_spl_respald(ByVal spl As Double)
        spl = spl - Config.minimoSplParaColores

        ' Levels under the minimum all fall to index 0, the darkest blue.
        If spl < 0.0 Then
            spl = 0.0
        End If
        spl = Math.Round(spl * 10.0)
        Dim respuesta As Integer = spl
        ' Caps at the last index of color_spl, which any level 47.5 dB or more above the minimum
        ' reaches.
        If respuesta > 475 Then
            respuesta = 475
        End If
        Return color_spl(respuesta)
    End Function

    ''' <summary>
    ''' Main lookup: level to color_spl2 index, then index to color. Like the helpers it calls, it
    ''' has no declared return type and so returns Object.
    ''' </summary>
    Public Shared Function get_color_from_spl(ByVal spl As Double)
        Return get_color_from_indice_de_color(get_indice_de_color_from_spl(spl))
    End Function
    ''' <summary>
    ''' Linear map from level to color_spl2 index: the minimum level lands at 0 and the minimum plus
    ''' the dynamic range at numeroDeColorMaximo2. The result is clamped to 1 through
    ''' numeroDeColorMaximo2, so once inicializar has run it names a filled slot. Example, assuming
    ''' a minimum of 40 and a range of 60 with 976 colors: 70 dB gives 30*976/60 = 488.
    ''' </summary>
    Public Shared Function get_indice_de_color_from_spl(ByVal spl As Double)
        Dim respuesta As Integer
        If redondearAMultiploDB Then
            ' With a multiple of 5, 67.4 becomes round(13.48)*5 = 65. Halves round to even, so
            ' 62.5 gives 12.5, which rounds to 12 and then 60.
            spl = Math.Round(spl / multiplodBParaRedondear) * multiplodBParaRedondear
        End If
        ' Levels below the minimum give a negative value and levels beyond the range exceed the
        ' count; the clamps below handle both.
        Dim indice As Double = (spl - Config.minimoSplParaColores) * (Colores_de_spl.numeroDeColorMaximo2) / Config.rangoDinamicoParaListaDeColoresSPL
        ' If Config.rangoDinamicoParaListaDeColoresSPL is zero the quotient is infinite or NaN,
        ' and assigning it to an Integer throws an OverflowException.
        respuesta = Math.Round(indice)
        If respuesta > numeroDeColorMaximo2 Then
            respuesta = numeroDeColorMaximo2
        End If
        ' Index 0 of color_spl2 is never written by creaColor, so the floor is 1, not 0.
        If respuesta < 1 Then
            respuesta = 1
        End If
        Return respuesta

    End Function

    ''' <summary>
    ''' Inverse of the scaling in get_indice_de_color_from_spl, without its rounding or clamping,
    ''' for turning an index back into a level. With the same assumed minimum 40, range 60 and 976
    ''' colors, index 488 gives 488*60/976 + 40 = 70. Because the forward step rounds, each index
    ''' stands for range/976 dB, about 0.06 dB in that example.
    ''' </summary>
    Public Shared Function getSplFromIndiceColor(ByVal indice As Double)
        Dim spl As Double = indice * Config.rangoDinamicoParaListaDeColoresSPL / (Colores_de_spl.numeroDeColorMaximo2) + Config.minimoSplParaColores
        Return spl
    End Function

    ''' <summary>
    ''' Direct read with no range check: indices 1 to numeroDeColorMaximo2 hold built colors, 0 and
    ''' the unused slots up to 1000 hold the default Color, and anything outside 0 to 1000 throws
    ''' IndexOutOfRangeException.
    ''' </summary>
    Public Shared Function get_color_from_indice_de_color(ByVal indice As Integer)
        Return color_spl2(indice)
    End Function

    ''' <summary>
    ''' Fills color_spl by hand as a gradient: dark blue at index 0, pure blue at 70, light blues
    ''' and cyan around 160 to 200, green around 220, yellow at 270, pure red at 350, then red
    ''' darkening up to 475. Each step moves one or two channels by a small amount, mostly 2 to 4
    ''' per index.
    ''' </summary>
    Private Shared Sub definicion_de_colores()
        For i = 0 To 475 'inicializo todo en negro
            ' Nothing gives the default Color, with alpha and all channels zero; every index from
            ' 0 to 475 is assigned again further down.
            color_spl(i) = Nothing
        Next

        ' Red falls by 2 per index, from 156 at 400 to 6 at 475, with green and blue at zero.
        For i = 400 To 475
            color_spl(i) = Color.FromArgb(255, 156 - (i - 400) * 2, 0, 0)
        Next

        ' Index 400 gets the same value the loop already gave it; from here down the table is
        ' written from high index to low.
        color_spl(400) = Color.FromArgb(255, 156, 0, 0)
        color_spl(399) = Color.FromArgb(255, 158, 0, 0)
        color_spl(398) = Color.FromArgb(255, 160, 0, 0)
        color_spl(397) = Color.FromArgb(255, 162, 0, 0)
        color_spl(396) = Color.FromArgb(255, 164, 0, 0)
        color_spl(395) = Color.FromArgb(255, 166, 0, 0)
        color_spl(394) = Color.FromArgb(255, 168, 0, 0)
        color_spl(393) = Color.FromArgb(255, 170, 0, 0)
        color_spl(392) = Color.FromArgb(255, 172, 0, 0)
        color_spl(391) = Color.FromArgb(255, 174, 0, 0)
        color_spl(390) = Color.FromArgb(255, 176, 0, 0)
        color_spl(389) = Color.FromArgb(255, 178, 0, 0)
        color_spl(388) = Color.FromArgb(255, 180, 0, 0)
        color_spl(387) = Color.FromArgb(255, 182, 0, 0)
        color_spl(386) = Color.FromArgb(255, 184, 0, 0)
        color_spl(385) = Color.FromArgb(255, 186, 0, 0)
        color_spl(384) = Color.FromArgb(255, 188, 0, 0)
        color_spl(383) = Color.FromArgb(255, 190, 0, 0)
        color_spl(382) = Color.FromArgb(255, 192, 0, 0)
        color_spl(381) = Color.FromArgb(255, 194, 0, 0)
        color_spl(380) = Color.FromArgb(255, 196, 0, 0)
        color_spl(379) = Color.FromArgb(255, 198, 0, 0)
        color_spl(378) = Color.FromArgb(255, 200, 0, 0)
        color_spl(377) = Color.FromArgb(255, 202, 0, 0)
        color_spl(376) = Color.FromArgb(255, 204, 0, 0)
        color_spl(375) = Color.FromArgb(255, 206, 0, 0)
        color_spl(374) = Color.FromArgb(255, 208, 0, 0)
        color_spl(373) = Color.FromArgb(255, 210, 0, 0)
        color_spl(372) = Color.FromArgb(255, 212, 0, 0)
        color_spl(371) = Color.FromArgb(255, 214, 0, 0)
        color_spl(370) = Color.FromArgb(255, 216, 0, 0)
        color_spl(369) = Color.FromArgb(255, 218, 0, 0)
        color_spl(368) = Color.FromArgb(255, 220, 0, 0)
        color_spl(367) = Color.FromArgb(255, 222, 0, 0)
        color_spl(366) = Color.FromArgb(255, 224, 0, 0)
        color_spl(365) = Color.FromArgb(255, 226, 0, 0)
        color_spl(364) = Color.FromArgb(255, 228, 0, 0)
        color_spl(363) = Color.FromArgb(255, 230, 0, 0)
        color_spl(362) = Color.FromArgb(255, 232, 0, 0)
        color_spl(361) = Color.FromArgb(255, 234, 0, 0)
        color_spl(360) = Color.FromArgb(255, 236, 0, 0)
        color_spl(359) = Color.FromArgb(255, 238, 0, 0)
        color_spl(358) = Color.FromArgb(255, 240, 0, 0)
        color_spl(357) = Color.FromArgb(255, 242, 0, 0)
        color_spl(356) = Color.FromArgb(255, 244, 0, 0)
        color_spl(355) = Color.FromArgb(255, 246, 0, 0)
        color_spl(354) = Color.FromArgb(255, 248, 0, 0)
        color_spl(353) = Color.FromArgb(255, 250, 0, 0)
        color_spl(352) = Color.FromArgb(255, 252, 0, 0)
        color_spl(351) = Color.FromArgb(255, 254, 0, 0)
        ' Pure red. Above it only red falls, by 2 per index; below it red stays 255 and green
        ' climbs toward yellow.
        color_spl(350) = Color.FromArgb(255, 255, 0, 0)
        color_spl(349) = Color.FromArgb(255, 255, 3, 0)
        color_spl(348) = Color.FromArgb(255, 255, 6, 0)
        color_spl(347) = Color.FromArgb(255, 255, 9, 0)
        color_spl(346) = Color.FromArgb(255, 255, 12, 0)
        color_spl(345) = Color.FromArgb(255, 255, 15, 0)
        color_spl(344) = Color.FromArgb(255, 255, 18, 0)
        color_spl(343) = Color.FromArgb(255, 255, 21, 0)
        color_spl(342) = Color.FromArgb(255, 255, 24, 0)
        color_spl(341) = Color.FromArgb(255, 255, 27, 0)
        color_spl(340) = Color.FromArgb(255, 255, 30, 0)
        color_spl(339) = Color.FromArgb(255, 255, 33, 0)
        color_spl(338) = Color.FromArgb(255, 255, 36, 0)
        color_spl(337) = Color.FromArgb(255, 255, 39, 0)
        color_spl(336) = Color.FromArgb(255, 255, 42, 0)


        ' Green keeps rising from here to 280 in runs of 3, 4, 3, 4 and 3 per index, then by 2 or
        ' 3 per index up to 252 at 271.
        color_spl(335) = Color.FromArgb(255, 255, 45, 0)
        color_spl(334) = Color.FromArgb(255, 255, 48, 0)
        color_spl(333) = Color.FromArgb(255, 255, 51, 0)
        color_spl(332) = Color.FromArgb(255, 255, 54, 0)
        color_spl(331) = Color.FromArgb(255, 255, 57, 0)
        color_spl(330) = Color.FromArgb(255, 255, 60, 0)
        color_spl(329) = Color.FromArgb(255, 255, 63, 0)
        color_spl(328) = Color.FromArgb(255, 255, 66, 0)
        color_spl(327) = Color.FromArgb(255, 255, 69, 0)
        color_spl(326) = Color.FromArgb(255, 255, 72, 0)
        color_spl(325) = Color.FromArgb(255, 255, 75, 0)
        color_spl(324) = Color.FromArgb(255, 255, 78, 0)
        color_spl(323) = Color.FromArgb(255, 255, 81, 0)
        color_spl(322) = Color.FromArgb(255, 255, 84, 0)
        color_spl(321) = Color.FromArgb(255, 255, 87, 0)
        color_spl(320) = Color.FromArgb(255, 255, 90, 0)
        color_spl(319) = Color.FromArgb(255, 255, 94, 0)
        color_spl(318) = Color.FromArgb(255, 255, 98, 0)
        color_spl(317) = Color.FromArgb(255, 255, 102, 0)
        color_spl(316) = Color.FromArgb(255, 255, 106, 0)
        color_spl(315) = Color.FromArgb(255, 255, 110, 0)
        color_spl(314) = Color.FromArgb(255, 255, 114, 0)
        color_spl(313) = Color.FromArgb(255, 255, 118, 0)
        color_spl(312) = Color.FromArgb(255, 255, 122, 0)
        color_spl(311) = Color.FromArgb(255, 255, 126, 0)
        color_spl(310) = Color.FromArgb(255, 255, 130, 0)
        color_spl(309) = Color.FromArgb(255, 255, 133, 0)
        color_spl(308) = Color.FromArgb(255, 255, 136, 0)
        color_spl(307) = Color.FromArgb(255, 255, 139, 0)
        color_spl(306) = Color.FromArgb(255, 255, 142, 0)
        color_spl(305) = Color.FromArgb(255, 255, 145, 0)
        color_spl(304) = Color.FromArgb(255, 255, 148, 0)
        color_spl(303) = Color.FromArgb(255, 255, 151, 0)
        color_spl(302) = Color.FromArgb(255, 255, 154, 0)
        color_spl(301) = Color.FromArgb(255, 255, 157, 0)
        color_spl(300) = Color.FromArgb(255, 255, 160, 0)
        color_spl(299) = Color.FromArgb(255, 255, 164, 0)
        color_spl(298) = Color.FromArgb(255, 255, 168, 0)
        color_spl(297) = Color.FromArgb(255, 255, 172, 0)
        color_spl(296) = Color.FromArgb(255, 255, 176, 0)
        color_spl(295) = Color.FromArgb(255, 255, 180, 0)
        color_spl(294) = Color.FromArgb(255, 255, 184, 0)
        color_spl(293) = Color.FromArgb(255, 255, 188, 0)
        color_spl(292) = Color.FromArgb(255, 255, 192, 0)
        color_spl(291) = Color.FromArgb(255, 255, 196, 0)
        color_spl(290) = Color.FromArgb(255, 255, 200, 0)
        color_spl(289) = Color.FromArgb(255, 255, 203, 0)
        color_spl(288) = Color.FromArgb(255, 255, 206, 0)
        color_spl(287) = Color.FromArgb(255, 255, 209, 0)
        color_spl(286) = Color.FromArgb(255, 255, 212, 0)
        color_spl(285) = Color.FromArgb(255, 255, 215, 0)
        color_spl(284) = Color.FromArgb(255, 255, 218, 0)
        color_spl(283) = Color.FromArgb(255, 255, 221, 0)
        color_spl(282) = Color.FromArgb(255, 255, 224, 0)
        color_spl(281) = Color.FromArgb(255, 255, 227, 0)
        color_spl(280) = Color.FromArgb(255, 255, 230, 0)
        color_spl(279) = Color.FromArgb(255, 255, 232, 0)
        color_spl(278) = Color.FromArgb(255, 255, 235, 0)
        color_spl(277) = Color.FromArgb(255, 255, 237, 0)
        color_spl(276) = Color.FromArgb(255, 255, 240, 0)
        color_spl(275) = Color.FromArgb(255, 255, 242, 0)
        color_spl(274) = Color.FromArgb(255, 255, 245, 0)
        color_spl(273) = Color.FromArgb(255, 255, 247, 0)
        color_spl(272) = Color.FromArgb(255, 255, 250, 0)
        color_spl(271) = Color.FromArgb(255, 255, 252, 0)
        ' Yellow, with red and green both at 255. Going down, red drops and blue rises, reaching a
        ' green-cyan mix of 100, 255, 150 at 220.
        color_spl(270) = Color.FromArgb(255, 255, 255, 0)
        color_spl(269) = Color.FromArgb(255, 252, 255, 3)
        color_spl(268) = Color.FromArgb(255, 250, 255, 6)
        color_spl(267) = Color.FromArgb(255, 247, 255, 9)
        color_spl(266) = Color.FromArgb(255, 245, 255, 12)
        color_spl(265) = Color.FromArgb(255, 242, 255, 15)
        color_spl(264) = Color.FromArgb(255, 240, 255, 18)
        color_spl(263) = Color.FromArgb(255, 237, 255, 21)
        color_spl(262) = Color.FromArgb(255, 235, 255, 24)
        color_spl(261) = Color.FromArgb(255, 232, 255, 27)
        color_spl(260) = Color.FromArgb(255, 230, 255, 30)
        color_spl(259) = Color.FromArgb(255, 226, 255, 33)
        color_spl(258) = Color.FromArgb(255, 222, 255, 36)
        color_spl(257) = Color.FromArgb(255, 218, 255, 39)
        color_spl(256) = Color.FromArgb(255, 214, 255, 42)
        color_spl(255) = Color.FromArgb(255, 210, 255, 45)
        color_spl(254) = Color.FromArgb(255, 206, 255, 48)
        color_spl(253) = Color.FromArgb(255, 202, 255, 51)
        color_spl(252) = Color.FromArgb(255, 198, 255, 54)
        color_spl(251) = Color.FromArgb(255, 194, 255, 57)
        color_spl(250) = Color.FromArgb(255, 190, 255, 60)
        color_spl(249) = Color.FromArgb(255, 187, 255, 63)
        color_spl(248) = Color.FromArgb(255, 184, 255, 66)
        color_spl(247) = Color.FromArgb(255, 181, 255, 69)
        color_spl(246) = Color.FromArgb(255, 178, 255, 72)
        color_spl(245) = Color.FromArgb(255, 175, 255, 75)
        color_spl(244) = Color.FromArgb(255, 172, 255, 78)
        color_spl(243) = Color.FromArgb(255, 169, 255, 81)
        color_spl(242) = Color.FromArgb(255, 166, 255, 84)
        color_spl(241) = Color.FromArgb(255, 163, 255, 87)
        color_spl(240) = Color.FromArgb(255, 160, 255, 90)
        color_spl(239) = Color.FromArgb(255, 157, 255, 93)
        color_spl(238) = Color.FromArgb(255, 154, 255, 96)
        color_spl(237) = Color.FromArgb(255, 151, 255, 99)
        color_spl(236) = Color.FromArgb(255, 148, 255, 102)
        color_spl(235) = Color.FromArgb(255, 145, 255, 105)
        color_spl(234) = Color.FromArgb(255, 142, 255, 108)
        color_spl(233) = Color.FromArgb(255, 139, 255, 111)
        color_spl(232) = Color.FromArgb(255, 136, 255, 114)
        color_spl(231) = Color.FromArgb(255, 133, 255, 117)
        color_spl(230) = Color.FromArgb(255, 130, 255, 120)
        color_spl(229) = Color.FromArgb(255, 127, 255, 123)
        color_spl(228) = Color.FromArgb(255, 124, 255, 126)
        color_spl(227) = Color.FromArgb(255, 121, 255, 129)
        color_spl(226) = Color.FromArgb(255, 118, 255, 132)
        color_spl(225) = Color.FromArgb(255, 115, 255, 135)
        color_spl(224) = Color.FromArgb(255, 112, 255, 138)
        color_spl(223) = Color.FromArgb(255, 109, 255, 141)
        color_spl(222) = Color.FromArgb(255, 106, 255, 144)
        color_spl(221) = Color.FromArgb(255, 103, 255, 147)
        color_spl(220) = Color.FromArgb(255, 100, 255, 150)
        ' From here down green also drops, by 2 or 3 per index, until it settles at 230 at index
        ' 210.
        color_spl(219) = Color.FromArgb(255, 97, 252, 153)
        color_spl(218) = Color.FromArgb(255, 94, 250, 156)
        color_spl(217) = Color.FromArgb(255, 91, 247, 159)
        color_spl(216) = Color.FromArgb(255, 88, 245, 162)
        color_spl(215) = Color.FromArgb(255, 85, 242, 165)
        color_spl(214) = Color.FromArgb(255, 82, 240, 168)
        color_spl(213) = Color.FromArgb(255, 79, 237, 171)
        color_spl(212) = Color.FromArgb(255, 76, 235, 174)
        color_spl(211) = Color.FromArgb(255, 73, 232, 177)
        color_spl(210) = Color.FromArgb(255, 70, 230, 180)
        color_spl(209) = Color.FromArgb(255, 97, 230, 183)
        color_spl(208) = Color.FromArgb(255, 94, 230, 186)
        color_spl(207) = Color.FromArgb(255, 91, 230, 189)
        color_spl(206) = Color.FromArgb(255, 88, 230, 192)
        color_spl(205) = Color.FromArgb(255, 85, 230, 195)
        color_spl(204) = Color.FromArgb(255, 82, 230, 198)
        color_spl(203) = Color.FromArgb(255, 79, 230, 201)
        color_spl(202) = Color.FromArgb(255, 76, 230, 204)
        color_spl(201) = Color.FromArgb(255, 73, 230, 207)
        color_spl(200) = Color.FromArgb(255, 70, 230, 210)
        ' From 200 to 190 only blue moves, rising by 3 per index to 240.
        color_spl(199) = Color.FromArgb(255, 70, 230, 213)
        color_spl(198) = Color.FromArgb(255, 70, 230, 216)
        color_spl(197) = Color.FromArgb(255, 70, 230, 219)
        color_spl(196) = Color.FromArgb(255, 70, 230, 222)
        color_spl(195) = Color.FromArgb(255, 70, 230, 225)
        color_spl(194) = Color.FromArgb(255, 70, 230, 228)
        color_spl(193) = Color.FromArgb(255, 70, 230, 231)
        color_spl(192) = Color.FromArgb(255, 70, 230, 234)
        color_spl(191) = Color.FromArgb(255, 70, 230, 237)
        color_spl(190) = Color.FromArgb(255, 70, 230, 240)
        color_spl(189) = Color.FromArgb(255, 70, 227, 241)
        color_spl(188) = Color.FromArgb(255, 70, 224, 242)
        color_spl(187) = Color.FromArgb(255, 70, 221, 244)
        color_spl(186) = Color.FromArgb(255, 70, 218, 246)
        color_spl(185) = Color.FromArgb(255, 70, 215, 248)
        color_spl(184) = Color.FromArgb(255, 70, 212, 250)
        color_spl(183) = Color.FromArgb(255, 70, 209, 251)
        color_spl(182) = Color.FromArgb(255, 70, 206, 252)
        color_spl(181) = Color.FromArgb(255, 70, 203, 253)
        ' Blue reaches 255 here and stays there for every index from 180 down to 70, while red and
        ' then green fall away.
        color_spl(180) = Color.FromArgb(255, 70, 200, 255)
        color_spl(179) = Color.FromArgb(255, 66, 200, 255)
        color_spl(178) = Color.FromArgb(255, 62, 200, 255)
        color_spl(177) = Color.FromArgb(255, 58, 200, 255)
        color_spl(176) = Color.FromArgb(255, 54, 200, 255)
        color_spl(175) = Color.FromArgb(255, 50, 200, 255)
        color_spl(174) = Color.FromArgb(255, 46, 200, 255)
        color_spl(173) = Color.FromArgb(255, 42, 200, 255)
        color_spl(172) = Color.FromArgb(255, 38, 200, 255)
        color_spl(171) = Color.FromArgb(255, 34, 200, 255)
        color_spl(170) = Color.FromArgb(255, 34, 200, 255)
        color_spl(169) = Color.FromArgb(255, 30, 198, 255)
        color_spl(168) = Color.FromArgb(255, 27, 196, 255)
        color_spl(167) = Color.FromArgb(255, 24, 194, 255)
        color_spl(166) = Color.FromArgb(255, 21, 192, 255)
        color_spl(165) = Color.FromArgb(255, 18, 190, 255)
        color_spl(164) = Color.FromArgb(255, 15, 188, 255)
        color_spl(163) = Color.FromArgb(255, 12, 186, 255)
        color_spl(162) = Color.FromArgb(255, 9, 184, 255)
        color_spl(161) = Color.FromArgb(255, 3, 182, 255)
        ' From 160 down red is zero and only green falls, by exactly 2 per index, reaching 0 at
        ' index 70.
        color_spl(160) = Color.FromArgb(255, 0, 180, 255)
        color_spl(159) = Color.FromArgb(255, 0, 178, 255)
        color_spl(158) = Color.FromArgb(255, 0, 176, 255)
        color_spl(157) = Color.FromArgb(255, 0, 174, 255)
        color_spl(156) = Color.FromArgb(255, 0, 172, 255)
        color_spl(155) = Color.FromArgb(255, 0, 170, 255)
        color_spl(154) = Color.FromArgb(255, 0, 168, 255)
        color_spl(153) = Color.FromArgb(255, 0, 166, 255)
        color_spl(152) = Color.FromArgb(255, 0, 164, 255)
        color_spl(151) = Color.FromArgb(255, 0, 162, 255)
        color_spl(150) = Color.FromArgb(255, 0, 160, 255)
        color_spl(149) = Color.FromArgb(255, 0, 158, 255)
        color_spl(148) = Color.FromArgb(255, 0, 156, 255)
        color_spl(147) = Color.FromArgb(255, 0, 154, 255)
        color_spl(146) = Color.FromArgb(255, 0, 152, 255)
        color_spl(145) = Color.FromArgb(255, 0, 150, 255)
        color_spl(144) = Color.FromArgb(255, 0, 148, 255)
        color_spl(143) = Color.FromArgb(255, 0, 146, 255)
        color_spl(142) = Color.FromArgb(255, 0, 144, 255)
        color_spl(141) = Color.FromArgb(255, 0, 142, 255)
        color_spl(140) = Color.FromArgb(255, 0, 140, 255)
        color_spl(139) = Color.FromArgb(255, 0, 138, 255)
        color_spl(138) = Color.FromArgb(255, 0, 136, 255)
        color_spl(137) = Color.FromArgb(255, 0, 134, 255)
        color_spl(136) = Color.FromArgb(255, 0, 132, 255)
        color_spl(135) = Color.FromArgb(255, 0, 130, 255)
        color_spl(134) = Color.FromArgb(255, 0, 128, 255)
        color_spl(133) = Color.FromArgb(255, 0, 126, 255)
        color_spl(132) = Color.FromArgb(255, 0, 124, 255)
        color_spl(131) = Color.FromArgb(255, 0, 122, 255)
        color_spl(130) = Color.FromArgb(255, 0, 120, 255)
        color_spl(129) = Color.FromArgb(255, 0, 118, 255)
        color_spl(128) = Color.FromArgb(255, 0, 116, 255)
        color_spl(127) = Color.FromArgb(255, 0, 114, 255)
        color_spl(126) = Color.FromArgb(255, 0, 112, 255)
        color_spl(125) = Color.FromArgb(255, 0, 110, 255)
        color_spl(124) = Color.FromArgb(255, 0, 108, 255)
        color_spl(123) = Color.FromArgb(255, 0, 106, 255)
        color_spl(122) = Color.FromArgb(255, 0, 104, 255)
        color_spl(121) = Color.FromArgb(255, 0, 102, 255)
        color_spl(120) = Color.FromArgb(255, 0, 100, 255)
        color_spl(119) = Color.FromArgb(255, 0, 98, 255)
        color_spl(118) = Color.FromArgb(255, 0, 96, 255)
        color_spl(117) = Color.FromArgb(255, 0, 94, 255)
        color_spl(116) = Color.FromArgb(255, 0, 92, 255)
        color_spl(115) = Color.FromArgb(255, 0, 90, 255)
        color_spl(114) = Color.FromArgb(255, 0, 88, 255)
        color_spl(113) = Color.FromArgb(255, 0, 86, 255)
        color_spl(112) = Color.FromArgb(255, 0, 84, 255)
        color_spl(111) = Color.FromArgb(255, 0, 82, 255)
        color_spl(110) = Color.FromArgb(255, 0, 80, 255)
        color_spl(109) = Color.FromArgb(255, 0, 78, 255)
        color_spl(108) = Color.FromArgb(255, 0, 76, 255)
        color_spl(107) = Color.FromArgb(255, 0, 74, 255)
        color_spl(106) = Color.FromArgb(255, 0, 72, 255)
        color_spl(105) = Color.FromArgb(255, 0, 70, 255)
        color_spl(104) = Color.FromArgb(255, 0, 68, 255)
        color_spl(103) = Color.FromArgb(255, 0, 66, 255)
        color_spl(102) = Color.FromArgb(255, 0, 64, 255)
        color_spl(101) = Color.FromArgb(255, 0, 62, 255)
        color_spl(100) = Color.FromArgb(255, 0, 60, 255)
        color_spl(99) = Color.FromArgb(255, 0, 58, 255)
        color_spl(98) = Color.FromArgb(255, 0, 56, 255)
        color_spl(97) = Color.FromArgb(255, 0, 54, 255)
        color_spl(96) = Color.FromArgb(255, 0, 52, 255)
        color_spl(95) = Color.FromArgb(255, 0, 50, 255)
        color_spl(94) = Color.FromArgb(255, 0, 48, 255)
        color_spl(93) = Color.FromArgb(255, 0, 46, 255)
        color_spl(92) = Color.FromArgb(255, 0, 44, 255)
        color_spl(91) = Color.FromArgb(255, 0, 42, 255)
        color_spl(90) = Color.FromArgb(255, 0, 40, 255)
        color_spl(89) = Color.FromArgb(255, 0, 38, 255)
        color_spl(88) = Color.FromArgb(255, 0, 36, 255)
        color_spl(87) = Color.FromArgb(255, 0, 34, 255)
        color_spl(86) = Color.FromArgb(255, 0, 32, 255)
        color_spl(85) = Color.FromArgb(255, 0, 30, 255)
        color_spl(84) = Color.FromArgb(255, 0, 28, 255)
        color_spl(83) = Color.FromArgb(255, 0, 26, 255)
        color_spl(82) = Color.FromArgb(255, 0, 24, 255)
        color_spl(81) = Color.FromArgb(255, 0, 22, 255)
        color_spl(80) = Color.FromArgb(255, 0, 20, 255)
        color_spl(79) = Color.FromArgb(255, 0, 18, 255)
        color_spl(78) = Color.FromArgb(255, 0, 16, 255)
        color_spl(77) = Color.FromArgb(255, 0, 14, 255)
        color_spl(76) = Color.FromArgb(255, 0, 12, 255)
        color_spl(75) = Color.FromArgb(255, 0, 10, 255)
        color_spl(74) = Color.FromArgb(255, 0, 8, 255)
        color_spl(73) = Color.FromArgb(255, 0, 6, 255)
        color_spl(72) = Color.FromArgb(255, 0, 4, 255)
        color_spl(71) = Color.FromArgb(255, 0, 2, 255)
        ' Pure blue. Below it only blue falls: by 3 to 5 per index to 220 at 60, by 3 to 130 at
        ' 30, and by 2 to 70 at index 0.
        color_spl(70) = Color.FromArgb(255, 0, 0, 255)
        color_spl(69) = Color.FromArgb(255, 0, 0, 251)
        color_spl(68) = Color.FromArgb(255, 0, 0, 248)
        color_spl(67) = Color.FromArgb(255, 0, 0, 243)
        color_spl(66) = Color.FromArgb(255, 0, 0, 240)
        color_spl(65) = Color.FromArgb(255, 0, 0, 236)
        color_spl(64) = Color.FromArgb(255, 0, 0, 233)
        color_spl(63) = Color.FromArgb(255, 0, 0, 230)
        color_spl(62) = Color.FromArgb(255, 0, 0, 226)
        color_spl(61) = Color.FromArgb(255, 0, 0, 223)
        color_spl(60) = Color.FromArgb(255, 0, 0, 220)
        color_spl(59) = Color.FromArgb(255, 0, 0, 217)
        color_spl(58) = Color.FromArgb(255, 0, 0, 214)
        color_spl(57) = Color.FromArgb(255, 0, 0, 211)
        color_spl(56) = Color.FromArgb(255, 0, 0, 208)
        color_spl(55) = Color.FromArgb(255, 0, 0, 205)
        color_spl(54) = Color.FromArgb(255, 0, 0, 202)
        color_spl(53) = Color.FromArgb(255, 0, 0, 199)
        color_spl(52) = Color.FromArgb(255, 0, 0, 196)
        color_spl(51) = Color.FromArgb(255, 0, 0, 193)
        color_spl(50) = Color.FromArgb(255, 0, 0, 190)
        color_spl(49) = Color.FromArgb(255, 0, 0, 187)
        color_spl(48) = Color.FromArgb(255, 0, 0, 184)
        color_spl(47) = Color.FromArgb(255, 0, 0, 181)
        color_spl(46) = Color.FromArgb(255, 0, 0, 178)
        color_spl(45) = Color.FromArgb(255, 0, 0, 175)
        color_spl(44) = Color.FromArgb(255, 0, 0, 172)
        color_spl(43) = Color.FromArgb(255, 0, 0, 169)
        color_spl(42) = Color.FromArgb(255, 0, 0, 166)
        color_spl(41) = Color.FromArgb(255, 0, 0, 163)
        color_spl(40) = Color.FromArgb(255, 0, 0, 160)
        color_spl(39) = Color.FromArgb(255, 0, 0, 157)
        color_spl(38) = Color.FromArgb(255, 0, 0, 154)
        color_spl(37) = Color.FromArgb(255, 0, 0, 151)
        color_spl(36) = Color.FromArgb(255, 0, 0, 148)
        color_spl(35) = Color.FromArgb(255, 0, 0, 145)
        color_spl(34) = Color.FromArgb(255, 0, 0, 142)
        color_spl(33) = Color.FromArgb(255, 0, 0, 139)
        color_spl(32) = Color.FromArgb(255, 0, 0, 136)
        color_spl(31) = Color.FromArgb(255, 0, 0, 133)
        color_spl(30) = Color.FromArgb(255, 0, 0, 130)
        color_spl(29) = Color.FromArgb(255, 0, 0, 128)
        color_spl(28) = Color.FromArgb(255, 0, 0, 126)
        color_spl(27) = Color.FromArgb(255, 0, 0, 124)
        color_spl(26) = Color.FromArgb(255, 0, 0, 122)
        color_spl(25) = Color.FromArgb(255, 0, 0, 120)
        color_spl(24) = Color.FromArgb(255, 0, 0, 118)
        color_spl(23) = Color.FromArgb(255, 0, 0, 116)
        color_spl(22) = Color.FromArgb(255, 0, 0, 114)
        color_spl(21) = Color.FromArgb(255, 0, 0, 112)
        color_spl(20) = Color.FromArgb(255, 0, 0, 110)
        color_spl(19) = Color.FromArgb(255, 0, 0, 108)
        color_spl(18) = Color.FromArgb(255, 0, 0, 106)
        color_spl(17) = Color.FromArgb(255, 0, 0, 104)
        color_spl(16) = Color.FromArgb(255, 0, 0, 102)
        color_spl(15) = Color.FromArgb(255, 0, 0, 100)
        color_spl(14) = Color.FromArgb(255, 0, 0, 98)
        color_spl(13) = Color.FromArgb(255, 0, 0, 96)
        color_spl(12) = Color.FromArgb(255, 0, 0, 94)
        color_spl(11) = Color.FromArgb(255, 0, 0, 92)
        color_spl(10) = Color.FromArgb(255, 0, 0, 90)
        color_spl(9) = Color.FromArgb(255, 0, 0, 88)
        color_spl(8) = Color.FromArgb(255, 0, 0, 86)
        color_spl(7) = Color.FromArgb(255, 0, 0, 84)
        color_spl(6) = Color.FromArgb(255, 0, 0, 82)
        color_spl(5) = Color.FromArgb(255, 0, 0, 80)
        color_spl(4) = Color.FromArgb(255, 0, 0, 78)
        color_spl(3) = Color.FromArgb(255, 0, 0, 76)
        color_spl(2) = Color.FromArgb(255, 0, 0, 74)
        color_spl(1) = Color.FromArgb(255, 0, 0, 72)
        ' Darkest entry; get_color_from_spl_respald returns it for every level at or below
        ' Config.minimoSplParaColores, and as color_spl2(1) it is also what get_color_from_spl
        ' returns for those levels.
        color_spl(0) = Color.FromArgb(255, 0, 0, 70)
    End Sub
End Class
