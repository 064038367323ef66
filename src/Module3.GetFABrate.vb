' Builds a fixed table of rates keyed by an integer code, then hands back the entry that matches
' the caller's value. GetFABrate reallocates FAB2011 on each call and writes constant values into
' four bands of indices: 115–199, 215–299, 315–399 and 415–499. It then converts Par to an integer
' and stores the matching entry in newsystemFABrate instead of returning it, so a caller must make
' the call before reading that variable. Indices outside the four bands keep the element type's
' default value.
Imports System.Data.SQLite
Imports PdfSharp
Imports PdfSharp.Pdf
Imports PdfSharp.Drawing

Partial Module Module3
    Partial Class q

        ''' <summary>
        ''' Par is late-bound and goes through CInt, so it can be any value that converts to an
        ''' integer, and fractions round half to even. For example, 232.5 gives index 232 and the
        ''' rate 1050, while 233.5 gives 234 and the rate 1350. A value that won't convert makes
        ''' CInt throw, and a result outside 0 to 1001 makes the array access throw. In both cases
        ''' newsystemFABrate keeps whatever it held before.
        ''' </summary>
        Public Shared Sub GetFABrate(ByVal Par As Object)
            ' ReDim without Preserve replaces the array with a new one of 1002 elements, indices 0
            ' to 1001. Every element starts at its type's default, so nothing from an earlier call
            ' carries over. This step also leaves the gaps at 0–114, 200–214, 300–314, 400–414 and
            ' 500–1001 at the default.
            ReDim FAB2011(1001)

            ' First band, indices 115–199. The values never decrease as the index rises. For
            ' example, Par = 125 selects 170.
            FAB2011(115) = 0
            FAB2011(116) = 0
            FAB2011(117) = 0
            ' Steps of 5 from 118 to 123, then the increments widen to 100 from 124 to 130, and to
            ' 150 from 131 to 140.
            FAB2011(118) = 10
            FAB2011(119) = 15
            FAB2011(120) = 20
            FAB2011(121) = 25
            FAB2011(122) = 30
            FAB2011(123) = 35
            FAB2011(124) = 70
            FAB2011(125) = 170
            FAB2011(126) = 270
            FAB2011(127) = 370
            FAB2011(128) = 470
            FAB2011(129) = 570
            FAB2011(130) = 670
            FAB2011(131) = 800
            FAB2011(132) = 950
            FAB2011(133) = 1100
            FAB2011(134) = 1250
            FAB2011(135) = 1400
            FAB2011(136) = 1550
            FAB2011(137) = 1700
            FAB2011(138) = 1850
            FAB2011(139) = 2000
            FAB2011(140) = 2150
            ' From 140 to 199 the band holds its ceiling of 2150. A higher index in this band
            ' gives no higher rate.
            FAB2011(141) = 2150
            FAB2011(142) = 2150
            FAB2011(143) = 2150
            FAB2011(144) = 2150
            FAB2011(145) = 2150
            FAB2011(146) = 2150
            FAB2011(147) = 2150
            FAB2011(148) = 2150
            FAB2011(149) = 2150
            FAB2011(150) = 2150
            FAB2011(151) = 2150
            FAB2011(152) = 2150
            FAB2011(153) = 2150
            FAB2011(154) = 2150
            FAB2011(155) = 2150
            FAB2011(156) = 2150
            FAB2011(157) = 2150
            FAB2011(158) = 2150
            FAB2011(159) = 2150
            FAB2011(160) = 2150
            FAB2011(161) = 2150
            FAB2011(162) = 2150
            FAB2011(163) = 2150
            FAB2011(164) = 2150
            FAB2011(165) = 2150
            FAB2011(166) = 2150
            FAB2011(167) = 2150
            FAB2011(168) = 2150
            FAB2011(169) = 2150
            FAB2011(170) = 2150
            FAB2011(171) = 2150
            FAB2011(172) = 2150
            FAB2011(173) = 2150
            FAB2011(174) = 2150
            FAB2011(175) = 2150
            FAB2011(176) = 2150
            FAB2011(177) = 2150
            FAB2011(178) = 2150
            FAB2011(179) = 2150
            FAB2011(180) = 2150
            FAB2011(181) = 2150
            FAB2011(182) = 2150
            FAB2011(183) = 2150
            FAB2011(184) = 2150
            FAB2011(185) = 2150
            FAB2011(186) = 2150
            FAB2011(187) = 2150
            FAB2011(188) = 2150
            FAB2011(189) = 2150
            FAB2011(190) = 2150
            FAB2011(191) = 2150
            FAB2011(192) = 2150
            FAB2011(193) = 2150
            FAB2011(194) = 2150
            FAB2011(195) = 2150
            FAB2011(196) = 2150
            FAB2011(197) = 2150
            FAB2011(198) = 2150
            FAB2011(199) = 2150
            ' Second band, indices 215–299. The hundreds digit picks the band and the last two
            ' digits pick the position within it. This layout repeats in all four bands, and each
            ' band starts at offset 15.
            FAB2011(215) = 0
            FAB2011(216) = 0
            ' Values rise by 5 up to 221, then by 50 and 100 through 230, then by 150 through 239.
            FAB2011(217) = 10
            FAB2011(218) = 15
            FAB2011(219) = 20
            FAB2011(220) = 25
            FAB2011(221) = 30
            FAB2011(222) = 50
            FAB2011(223) = 100
            FAB2011(224) = 150
            FAB2011(225) = 250
            FAB2011(226) = 350
            FAB2011(227) = 450
            FAB2011(228) = 550
            FAB2011(229) = 650
            FAB2011(230) = 750
            FAB2011(231) = 900
            FAB2011(232) = 1050
            FAB2011(233) = 1200
            FAB2011(234) = 1350
            FAB2011(235) = 1500
            FAB2011(236) = 1650
            FAB2011(237) = 1800
            FAB2011(238) = 1950
            FAB2011(239) = 2100
            ' At 240 the value jumps by 400 instead of the usual 150. From there to 299 it stays
            ' at this band's ceiling of 2500.
            FAB2011(240) = 2500
            FAB2011(241) = 2500
            FAB2011(242) = 2500
            FAB2011(243) = 2500
            FAB2011(244) = 2500
            FAB2011(245) = 2500
            FAB2011(246) = 2500
            FAB2011(247) = 2500
            FAB2011(248) = 2500
            FAB2011(249) = 2500
            FAB2011(250) = 2500
            FAB2011(251) = 2500
            FAB2011(252) = 2500
            FAB2011(253) = 2500
            FAB2011(254) = 2500
            FAB2011(255) = 2500
            FAB2011(256) = 2500
            FAB2011(257) = 2500
            FAB2011(258) = 2500
            FAB2011(259) = 2500
            FAB2011(260) = 2500
            FAB2011(261) = 2500
            FAB2011(262) = 2500
            FAB2011(263) = 2500
            FAB2011(264) = 2500
            FAB2011(265) = 2500
            FAB2011(266) = 2500
            FAB2011(267) = 2500
            FAB2011(268) = 2500
            FAB2011(269) = 2500
            FAB2011(270) = 2500
            FAB2011(271) = 2500
            FAB2011(272) = 2500
            FAB2011(273) = 2500
            FAB2011(274) = 2500
            FAB2011(275) = 2500
            FAB2011(276) = 2500
            FAB2011(277) = 2500
            FAB2011(278) = 2500
            FAB2011(279) = 2500
            FAB2011(280) = 2500
            FAB2011(281) = 2500
            FAB2011(282) = 2500
            FAB2011(283) = 2500
            FAB2011(284) = 2500
            FAB2011(285) = 2500
            FAB2011(286) = 2500
            FAB2011(287) = 2500
            FAB2011(288) = 2500
            FAB2011(289) = 2500
            FAB2011(290) = 2500
            FAB2011(291) = 2500
            FAB2011(292) = 2500
            FAB2011(293) = 2500
            FAB2011(294) = 2500
            FAB2011(295) = 2500
            FAB2011(296) = 2500
            FAB2011(297) = 2500
            FAB2011(298) = 2500
            FAB2011(299) = 2500
            ' Third band, indices 315–399. Its assignments are split across three groups written
            ' out of numeric order: 315–325 here, 387–399 next, and 326–386 after the fourth
            ' band's first part. Each index is written exactly once, so the order of the
            ' statements doesn't affect the result. Any edit should keep each index assigned once.
            FAB2011(315) = 10
            FAB2011(316) = 15
            FAB2011(317) = 20
            FAB2011(318) = 25
            FAB2011(319) = 30
            FAB2011(320) = 40
            FAB2011(321) = 50
            FAB2011(322) = 80
            FAB2011(323) = 150
            FAB2011(324) = 230
            FAB2011(325) = 330

            ' Tail of the third band, 387–399, set to its ceiling of 3000. The same value is
            ' reached at 340, written further down.
            FAB2011(387) = 3000
            FAB2011(388) = 3000
            FAB2011(389) = 3000
            FAB2011(390) = 3000
            FAB2011(391) = 3000
            FAB2011(392) = 3000
            FAB2011(393) = 3000
            FAB2011(394) = 3000
            FAB2011(395) = 3000
            FAB2011(396) = 3000
            FAB2011(397) = 3000
            FAB2011(398) = 3000
            FAB2011(399) = 3000

            ' Fourth band, indices 415–499, split into 415–461 here and 462–499 further down. Its
            ' values run higher than the earlier bands at the same offset. For example, offset 30
            ' gives 1100 here, against 750 at 230.
            FAB2011(415) = 20
            FAB2011(416) = 25
            FAB2011(417) = 30
            FAB2011(418) = 35
            FAB2011(419) = 50
            FAB2011(420) = 70
            FAB2011(421) = 100
            FAB2011(422) = 150
            FAB2011(423) = 250
            FAB2011(424) = 350
            FAB2011(425) = 450
            FAB2011(426) = 550
            FAB2011(427) = 670
            FAB2011(428) = 790
            FAB2011(429) = 910
            FAB2011(430) = 1100
            FAB2011(431) = 1300
            FAB2011(432) = 1550
            FAB2011(433) = 1800
            FAB2011(434) = 2050
            FAB2011(435) = 2300
            FAB2011(436) = 2550
            FAB2011(437) = 2800
            FAB2011(438) = 3050
            FAB2011(439) = 3300
            FAB2011(440) = 3550
            ' From 440 onward the fourth band holds at its ceiling of 3550. The run continues in
            ' the later group that starts at 462.
            FAB2011(441) = 3550
            FAB2011(442) = 3550
            FAB2011(443) = 3550
            FAB2011(444) = 3550
            FAB2011(445) = 3550
            FAB2011(446) = 3550
            FAB2011(447) = 3550
            FAB2011(448) = 3550
            FAB2011(449) = 3550
            FAB2011(450) = 3550
            FAB2011(451) = 3550
            FAB2011(452) = 3550
            FAB2011(453) = 3550
            FAB2011(454) = 3550
            FAB2011(455) = 3550
            FAB2011(456) = 3550
            FAB2011(457) = 3550
            FAB2011(458) = 3550
            FAB2011(459) = 3550
            FAB2011(460) = 3550
            FAB2011(461) = 3550

            ' Middle of the third band, 326–386. The values climb from 430 to the ceiling of 3000
            ' at 340 and stay there, joining the 387–399 tail set earlier.
            FAB2011(326) = 430
            FAB2011(327) = 540
            FAB2011(328) = 650
            FAB2011(329) = 760
            FAB2011(330) = 900
            FAB2011(331) = 1100
            FAB2011(332) = 1300
            FAB2011(333) = 1550
            FAB2011(334) = 1700
            FAB2011(335) = 1850
            FAB2011(336) = 2050
            FAB2011(337) = 2250
            FAB2011(338) = 2500
            FAB2011(339) = 2750
            ' Index 340 is where the third band reaches 3000. Every index from here to 399 holds
            ' that value.
            FAB2011(340) = 3000
            FAB2011(341) = 3000
            FAB2011(342) = 3000
            FAB2011(343) = 3000
            FAB2011(344) = 3000
            FAB2011(345) = 3000
            FAB2011(346) = 3000
            FAB2011(347) = 3000
            FAB2011(348) = 3000
            FAB2011(349) = 3000
            FAB2011(350) = 3000
            FAB2011(351) = 3000
            FAB2011(352) = 3000
            FAB2011(353) = 3000
            FAB2011(354) = 3000
            FAB2011(355) = 3000
            FAB2011(356) = 3000
            FAB2011(357) = 3000
            FAB2011(358) = 3000
            FAB2011(359) = 3000
            FAB2011(360) = 3000
            FAB2011(361) = 3000
            FAB2011(362) = 3000
            FAB2011(363) = 3000
            FAB2011(364) = 3000
            FAB2011(365) = 3000
            FAB2011(366) = 3000
            FAB2011(367) = 3000
            FAB2011(368) = 3000
            FAB2011(369) = 3000
            FAB2011(370) = 3000
            FAB2011(371) = 3000
            FAB2011(372) = 3000
            FAB2011(373) = 3000
            FAB2011(374) = 3000
            FAB2011(375) = 3000
            FAB2011(376) = 3000
            FAB2011(377) = 3000
            FAB2011(378) = 3000
            FAB2011(379) = 3000
            FAB2011(380) = 3000
            FAB2011(381) = 3000
            FAB2011(382) = 3000
            FAB2011(383) = 3000
            FAB2011(384) = 3000
            FAB2011(385) = 3000
            FAB2011(386) = 3000

            ' Remainder of the fourth band, 462–499, all at its ceiling of 3550. Together with
            ' 415–461 this covers the band with no gaps or overlaps.
            FAB2011(462) = 3550
            FAB2011(463) = 3550
            FAB2011(464) = 3550
            FAB2011(465) = 3550
            FAB2011(466) = 3550
            FAB2011(467) = 3550
            FAB2011(468) = 3550
            FAB2011(469) = 3550
            FAB2011(470) = 3550
            FAB2011(471) = 3550
            FAB2011(472) = 3550
            FAB2011(473) = 3550
            FAB2011(474) = 3550
            FAB2011(475) = 3550
            FAB2011(476) = 3550
            FAB2011(477) = 3550
            FAB2011(478) = 3550
            FAB2011(479) = 3550
            FAB2011(480) = 3550
            FAB2011(481) = 3550
            FAB2011(482) = 3550
            FAB2011(483) = 3550
            FAB2011(484) = 3550
            FAB2011(485) = 3550
            FAB2011(486) = 3550
            FAB2011(487) = 3550
            FAB2011(488) = 3550
            FAB2011(489) = 3550
            FAB2011(490) = 3550
            FAB2011(491) = 3550
            FAB2011(492) = 3550
            FAB2011(493) = 3550
            FAB2011(494) = 3550
            FAB2011(495) = 3550
            FAB2011(496) = 3550
            FAB2011(497) = 3550
            FAB2011(498) = 3550
            FAB2011(499) = 3550

            ' The lookup result goes into newsystemFABrate, which is declared outside this method
            ' and is where callers read the rate. An index in a gap, such as 205, or a Par of
            ' Nothing, which CInt turns into 0, yields the default element value rather than an
            ' error.
            newsystemFABrate = FAB2011(CInt(Par))
        End Sub

    End Class
End Module
