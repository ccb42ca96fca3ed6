' Returns strings from the shared array gsd by fixed slot number, calling gse only when a slot
' holds Nothing. Each accessor pairs one slot, from 359 up to 717, with two more integers that
' only gse receives. Reading down the file, one call's second argument plus its third gives the
' next call's second argument, so together the calls cover 6639 to 20705 with no gap or overlap.
' gsd must already be allocated with at least 718 entries, because every accessor indexes it
' before anything else. The accessors share no other state, so they can be called in any order.
Imports WelbeTo
Namespace Global.a
Partial Friend Class hy
    ''' <summary>
    ''' Slot table that every accessor below reads, at the same index it passes to gse as the first
    ''' argument. It is Friend and Shared, so any code in the assembly, including other parts of
    ''' this partial class, can allocate it or write to its slots. Until it is assigned it is
    ''' Nothing, and any accessor then throws NullReferenceException on its first step. An index
    ''' past its upper bound throws IndexOutOfRangeException, and the highest index used here is
    ''' 717.
    ''' </summary>
    Friend Shared gsd() As String

#Region "Public Members"

    ''' <summary>
    ''' The two-argument If returns gsd(359) when that slot is not Nothing, and only then is
    ''' gse(359, 6639, 11) skipped entirely; otherwise its result is returned unchanged. Passing 359
    ''' to gse as well keeps the read and the fallback tied to one slot. Whether a later call can
    ''' skip gse depends on something having stored a value in gsd(359).
    ''' </summary>
    Public Shared Function hgb() As String
        Return If(gsd(359), gse(359, 6639, 11))
    End Function
    ' end hgb

    Public Shared Function hgc() As String
        Return If(gsd(360), gse(360, 6650, 6))
    End Function
    ' end hgc

    Public Shared Function hgd() As String
        Return If(gsd(361), gse(361, 6656, 15))
    End Function
    ' end hgd

    Public Shared Function hge() As String
        Return If(gsd(362), gse(362, 6671, 17))
    End Function
    ' end hge

    Public Shared Function hgf() As String
        Return If(gsd(363), gse(363, 6688, 15))
    End Function
    ' end hgf

    Public Shared Function hgg() As String
        Return If(gsd(364), gse(364, 6703, 6))
    End Function
    ' end hgg

    Public Shared Function hgh() As String
        Return If(gsd(365), gse(365, 6709, 17))
    End Function
    ' end hgh

    Public Shared Function hgi() As String
        Return If(gsd(366), gse(366, 6726, 6))
    End Function
    ' end hgi

    Public Shared Function hgj() As String
        Return If(gsd(367), gse(367, 6732, 7))
    End Function
    ' end hgj

    Public Shared Function hgk() As String
        Return If(gsd(368), gse(368, 6739, 5))
    End Function
    ' end hgk

    Public Shared Function hgl() As String
        Return If(gsd(369), gse(369, 6744, 9))
    End Function
    ' end hgl

    Public Shared Function hgm() As String
        Return If(gsd(370), gse(370, 6753, 7))
    End Function
    ' end hgm

    Public Shared Function hgn() As String
        Return If(gsd(371), gse(371, 6760, 7))
    End Function
    ' end hgn

    Public Shared Function hgo() As String
        Return If(gsd(372), gse(372, 6767, 5))
    End Function
    ' end hgo

    Public Shared Function hgp() As String
        Return If(gsd(373), gse(373, 6772, 7))
    End Function
    ' end hgp

    Public Shared Function hgq() As String
        Return If(gsd(374), gse(374, 6779, 5))
    End Function
    ' end hgq

    Public Shared Function hgr() As String
        Return If(gsd(375), gse(375, 6784, 8))
    End Function
    ' end hgr

    Public Shared Function hgs() As String
        Return If(gsd(376), gse(376, 6792, 8))
    End Function
    ' end hgs

    Public Shared Function hgt() As String
        Return If(gsd(377), gse(377, 6800, 8))
    End Function
    ' end hgt

    Public Shared Function hgu() As String
        Return If(gsd(378), gse(378, 6808, 8))
    End Function
    ' end hgu

    Public Shared Function hgv() As String
        Return If(gsd(379), gse(379, 6816, 10))
    End Function
    ' end hgv

    Public Shared Function hgw() As String
        Return If(gsd(380), gse(380, 6826, 11))
    End Function
    ' end hgw

    Public Shared Function hgx() As String
        Return If(gsd(381), gse(381, 6837, 10))
    End Function
    ' end hgx

    Public Shared Function hgy() As String
        Return If(gsd(382), gse(382, 6847, 10))
    End Function
    ' end hgy

    Public Shared Function hgz() As String
        Return If(gsd(383), gse(383, 6857, 12))
    End Function
    ' end hgz

    Public Shared Function hha() As String
        Return If(gsd(384), gse(384, 6869, 33))
    End Function
    ' end hha

    Public Shared Function hhb() As String
        Return If(gsd(385), gse(385, 6902, 7))
    End Function
    ' end hhb

    Public Shared Function hhc() As String
        Return If(gsd(386), gse(386, 6909, 5))
    End Function
    ' end hhc

    Public Shared Function hhd() As String
        Return If(gsd(387), gse(387, 6914, 42))
    End Function
    ' end hhd

    Public Shared Function hhe() As String
        Return If(gsd(388), gse(388, 6956, 36))
    End Function
    ' end hhe

    Public Shared Function hhf() As String
        Return If(gsd(389), gse(389, 6992, 26))
    End Function
    ' end hhf

    Public Shared Function hhg() As String
        Return If(gsd(390), gse(390, 7018, 67))
    End Function
    ' end hhg

    Public Shared Function hhh() As String
        Return If(gsd(391), gse(391, 7085, 54))
    End Function
    ' end hhh

    Public Shared Function hhi() As String
        Return If(gsd(392), gse(392, 7139, 54))
    End Function
    ' end hhi

    Public Shared Function hhj() As String
        Return If(gsd(393), gse(393, 7193, 84))
    End Function
    ' end hhj

    Public Shared Function hhk() As String
        Return If(gsd(394), gse(394, 7277, 53))
    End Function
    ' end hhk

    Public Shared Function hhl() As String
        Return If(gsd(395), gse(395, 7330, 53))
    End Function
    ' end hhl

    Public Shared Function hhm() As String
        Return If(gsd(396), gse(396, 7383, 69))
    End Function
    ' end hhm

    Public Shared Function hhn() As String
        Return If(gsd(397), gse(397, 7452, 69))
    End Function
    ' end hhn

    Public Shared Function hho() As String
        Return If(gsd(398), gse(398, 7521, 57))
    End Function
    ' end hho

    Public Shared Function hhp() As String
        Return If(gsd(399), gse(399, 7578, 58))
    End Function
    ' end hhp

    Public Shared Function hhq() As String
        Return If(gsd(400), gse(400, 7636, 86))
    End Function
    ' end hhq

    Public Shared Function hhr() As String
        Return If(gsd(401), gse(401, 7722, 9))
    End Function
    ' end hhr

    Public Shared Function hhs() As String
        Return If(gsd(402), gse(402, 7731, 3))
    End Function
    ' end hhs

    Public Shared Function hht() As String
        Return If(gsd(403), gse(403, 7734, 2))
    End Function
    ' end hht

    Public Shared Function hhu() As String
        Return If(gsd(404), gse(404, 7736, 2))
    End Function
    ' end hhu

    Public Shared Function hhv() As String
        Return If(gsd(405), gse(405, 7738, 2))
    End Function
    ' end hhv

    Public Shared Function hhw() As String
        Return If(gsd(406), gse(406, 7740, 2))
    End Function
    ' end hhw

    Public Shared Function hhx() As String
        Return If(gsd(407), gse(407, 7742, 39))
    End Function
    ' end hhx

    Public Shared Function hhy() As String
        Return If(gsd(408), gse(408, 7781, 3))
    End Function
    ' end hhy

    Public Shared Function hhz() As String
        Return If(gsd(409), gse(409, 7784, 2))
    End Function
    ' end hhz

    Public Shared Function hia() As String
        Return If(gsd(410), gse(410, 7786, 562))
    End Function
    ' end hia

    Public Shared Function hib() As String
        Return If(gsd(411), gse(411, 8348, 2))
    End Function
    ' end hib

    Public Shared Function hic() As String
        Return If(gsd(412), gse(412, 8350, 11))
    End Function
    ' end hic

    Public Shared Function hid() As String
        Return If(gsd(413), gse(413, 8361, 3))
    End Function
    ' end hid

    Public Shared Function hie() As String
        Return If(gsd(414), gse(414, 8364, 1))
    End Function
    ' end hie

    Public Shared Function hif() As String
        Return If(gsd(415), gse(415, 8365, 6))
    End Function
    ' end hif

    Public Shared Function hig() As String
        Return If(gsd(416), gse(416, 8371, 8))
    End Function
    ' end hig

    Public Shared Function hih() As String
        Return If(gsd(417), gse(417, 8379, 86))
    End Function
    ' end hih

    Public Shared Function hii() As String
        Return If(gsd(418), gse(418, 8465, 64))
    End Function
    ' end hii

    Public Shared Function hij() As String
        Return If(gsd(419), gse(419, 8529, 55))
    End Function
    ' end hij

    Public Shared Function hik() As String
        Return If(gsd(420), gse(420, 8584, 59))
    End Function
    ' end hik

    Public Shared Function hil() As String
        Return If(gsd(421), gse(421, 8643, 58))
    End Function
    ' end hil

    Public Shared Function him() As String
        Return If(gsd(422), gse(422, 8701, 63))
    End Function
    ' end him

    Public Shared Function hin() As String
        Return If(gsd(423), gse(423, 8764, 59))
    End Function
    ' end hin

    Public Shared Function hio() As String
        Return If(gsd(424), gse(424, 8823, 58))
    End Function
    ' end hio

    Public Shared Function hip() As String
        Return If(gsd(425), gse(425, 8881, 63))
    End Function
    ' end hip

    Public Shared Function hiq() As String
        Return If(gsd(426), gse(426, 8944, 57))
    End Function
    ' end hiq

    Public Shared Function hir() As String
        Return If(gsd(427), gse(427, 9001, 2))
    End Function
    ' end hir

    Public Shared Function his() As String
        Return If(gsd(428), gse(428, 9003, 31))
    End Function
    ' end his

    Public Shared Function hit() As String
        Return If(gsd(429), gse(429, 9034, 2))
    End Function
    ' end hit

    Public Shared Function hiu() As String
        Return If(gsd(430), gse(430, 9036, 197))
    End Function
    ' end hiu

    Public Shared Function hiv() As String
        Return If(gsd(431), gse(431, 9233, 2))
    End Function
    ' end hiv

    Public Shared Function hiw() As String
        Return If(gsd(432), gse(432, 9235, 66))
    End Function
    ' end hiw

    Public Shared Function hix() As String
        Return If(gsd(433), gse(433, 9301, 2))
    End Function
    ' end hix

    Public Shared Function hiy() As String
        Return If(gsd(434), gse(434, 9303, 69))
    End Function
    ' end hiy

    Public Shared Function hiz() As String
        Return If(gsd(435), gse(435, 9372, 2))
    End Function
    ' end hiz

    Public Shared Function hja() As String
        Return If(gsd(436), gse(436, 9374, 72))
    End Function
    ' end hja

    Public Shared Function hjb() As String
        Return If(gsd(437), gse(437, 9446, 2))
    End Function
    ' end hjb

    Public Shared Function hjc() As String
        Return If(gsd(438), gse(438, 9448, 67))
    End Function
    ' end hjc

    Public Shared Function hjd() As String
        Return If(gsd(439), gse(439, 9515, 2))
    End Function
    ' end hjd

    Public Shared Function hje() As String
        Return If(gsd(440), gse(440, 9517, 72))
    End Function
    ' end hje

    Public Shared Function hjf() As String
        Return If(gsd(441), gse(441, 9589, 2))
    End Function
    ' end hjf

    Public Shared Function hjg() As String
        Return If(gsd(442), gse(442, 9591, 87))
    End Function
    ' end hjg

    Public Shared Function hjh() As String
        Return If(gsd(443), gse(443, 9678, 2))
    End Function
    ' end hjh

    Public Shared Function hji() As String
        Return If(gsd(444), gse(444, 9680, 76))
    End Function
    ' end hji

    Public Shared Function hjj() As String
        Return If(gsd(445), gse(445, 9756, 2))
    End Function
    ' end hjj

    Public Shared Function hjk() As String
        Return If(gsd(446), gse(446, 9758, 88))
    End Function
    ' end hjk

    Public Shared Function hjl() As String
        Return If(gsd(447), gse(447, 9846, 2))
    End Function
    ' end hjl

    Public Shared Function hjm() As String
        Return If(gsd(448), gse(448, 9848, 161))
    End Function
    ' end hjm

    Public Shared Function hjn() As String
        Return If(gsd(449), gse(449, 10009, 2))
    End Function
    ' end hjn

    Public Shared Function hjo() As String
        Return If(gsd(450), gse(450, 10011, 78))
    End Function
    ' end hjo

    Public Shared Function hjp() As String
        Return If(gsd(451), gse(451, 10089, 2))
    End Function
    ' end hjp

    Public Shared Function hjq() As String
        Return If(gsd(452), gse(452, 10091, 82))
    End Function
    ' end hjq

    Public Shared Function hjr() As String
        Return If(gsd(453), gse(453, 10173, 2))
    End Function
    ' end hjr

    Public Shared Function hjs() As String
        Return If(gsd(454), gse(454, 10175, 84))
    End Function
    ' end hjs

    Public Shared Function hjt() As String
        Return If(gsd(455), gse(455, 10259, 2))
    End Function
    ' end hjt

    Public Shared Function hju() As String
        Return If(gsd(456), gse(456, 10261, 82))
    End Function
    ' end hju

    Public Shared Function hjv() As String
        Return If(gsd(457), gse(457, 10343, 2))
    End Function
    ' end hjv

    Public Shared Function hjw() As String
        Return If(gsd(458), gse(458, 10345, 274))
    End Function
    ' end hjw

    Public Shared Function hjx() As String
        Return If(gsd(459), gse(459, 10619, 2))
    End Function
    ' end hjx

    Public Shared Function hjy() As String
        Return If(gsd(460), gse(460, 10621, 81))
    End Function
    ' end hjy

    Public Shared Function hjz() As String
        Return If(gsd(461), gse(461, 10702, 2))
    End Function
    ' end hjz

    Public Shared Function hka() As String
        Return If(gsd(462), gse(462, 10704, 59))
    End Function
    ' end hka

    Public Shared Function hkb() As String
        Return If(gsd(463), gse(463, 10763, 2))
    End Function
    ' end hkb

    Public Shared Function hkc() As String
        Return If(gsd(464), gse(464, 10765, 70))
    End Function
    ' end hkc

    Public Shared Function hkd() As String
        Return If(gsd(465), gse(465, 10835, 2))
    End Function
    ' end hkd

    Public Shared Function hke() As String
        Return If(gsd(466), gse(466, 10837, 63))
    End Function
    ' end hke

    Public Shared Function hkf() As String
        Return If(gsd(467), gse(467, 10900, 2))
    End Function
    ' end hkf

    Public Shared Function hkg() As String
        Return If(gsd(468), gse(468, 10902, 74))
    End Function
    ' end hkg

    Public Shared Function hkh() As String
        Return If(gsd(469), gse(469, 10976, 2))
    End Function
    ' end hkh

    Public Shared Function hki() As String
        Return If(gsd(470), gse(470, 10978, 80))
    End Function
    ' end hki

    Public Shared Function hkj() As String
        Return If(gsd(471), gse(471, 11058, 2))
    End Function
    ' end hkj

    Public Shared Function hkk() As String
        Return If(gsd(472), gse(472, 11060, 64))
    End Function
    ' end hkk

    Public Shared Function hkl() As String
        Return If(gsd(473), gse(473, 11124, 2))
    End Function
    ' end hkl

    Public Shared Function hkm() As String
        Return If(gsd(474), gse(474, 11126, 81))
    End Function
    ' end hkm

    Public Shared Function hkn() As String
        Return If(gsd(475), gse(475, 11207, 2))
    End Function
    ' end hkn

    Public Shared Function hko() As String
        Return If(gsd(476), gse(476, 11209, 106))
    End Function
    ' end hko

    Public Shared Function hkp() As String
        Return If(gsd(477), gse(477, 11315, 2))
    End Function
    ' end hkp

    Public Shared Function hkq() As String
        Return If(gsd(478), gse(478, 11317, 85))
    End Function
    ' end hkq

    Public Shared Function hkr() As String
        Return If(gsd(479), gse(479, 11402, 2))
    End Function
    ' end hkr

    Public Shared Function hks() As String
        Return If(gsd(480), gse(480, 11404, 91))
    End Function
    ' end hks

    Public Shared Function hkt() As String
        Return If(gsd(481), gse(481, 11495, 2))
    End Function
    ' end hkt

    Public Shared Function hku() As String
        Return If(gsd(482), gse(482, 11497, 88))
    End Function
    ' end hku

    Public Shared Function hkv() As String
        Return If(gsd(483), gse(483, 11585, 2))
    End Function
    ' end hkv

    Public Shared Function hkw() As String
        Return If(gsd(484), gse(484, 11587, 108))
    End Function
    ' end hkw

    Public Shared Function hkx() As String
        Return If(gsd(485), gse(485, 11695, 2))
    End Function
    ' end hkx

    Public Shared Function hky() As String
        Return If(gsd(486), gse(486, 11697, 62))
    End Function
    ' end hky

    Public Shared Function hkz() As String
        Return If(gsd(487), gse(487, 11759, 2))
    End Function
    ' end hkz

    Public Shared Function hla() As String
        Return If(gsd(488), gse(488, 11761, 92))
    End Function
    ' end hla

    Public Shared Function hlb() As String
        Return If(gsd(489), gse(489, 11853, 2))
    End Function
    ' end hlb

    Public Shared Function hlc() As String
        Return If(gsd(490), gse(490, 11855, 80))
    End Function
    ' end hlc

    Public Shared Function hld() As String
        Return If(gsd(491), gse(491, 11935, 2))
    End Function
    ' end hld

    Public Shared Function hle() As String
        Return If(gsd(492), gse(492, 11937, 138))
    End Function
    ' end hle

    Public Shared Function hlf() As String
        Return If(gsd(493), gse(493, 12075, 2))
    End Function
    ' end hlf

    Public Shared Function hlg() As String
        Return If(gsd(494), gse(494, 12077, 80))
    End Function
    ' end hlg

    Public Shared Function hlh() As String
        Return If(gsd(495), gse(495, 12157, 2))
    End Function
    ' end hlh

    Public Shared Function hli() As String
        Return If(gsd(496), gse(496, 12159, 80))
    End Function
    ' end hli

    Public Shared Function hlj() As String
        Return If(gsd(497), gse(497, 12239, 2))
    End Function
    ' end hlj

    Public Shared Function hlk() As String
        Return If(gsd(498), gse(498, 12241, 41))
    End Function
    ' end hlk

    Public Shared Function hll() As String
        Return If(gsd(499), gse(499, 12282, 2))
    End Function
    ' end hll

    Public Shared Function hlm() As String
        Return If(gsd(500), gse(500, 12284, 84))
    End Function
    ' end hlm

    Public Shared Function hln() As String
        Return If(gsd(501), gse(501, 12368, 2))
    End Function
    ' end hln

    Public Shared Function hlo() As String
        Return If(gsd(502), gse(502, 12370, 120))
    End Function
    ' end hlo

    Public Shared Function hlp() As String
        Return If(gsd(503), gse(503, 12490, 2))
    End Function
    ' end hlp

    Public Shared Function hlq() As String
        Return If(gsd(504), gse(504, 12492, 87))
    End Function
    ' end hlq

    Public Shared Function hlr() As String
        Return If(gsd(505), gse(505, 12579, 2))
    End Function
    ' end hlr

    Public Shared Function hls() As String
        Return If(gsd(506), gse(506, 12581, 112))
    End Function
    ' end hls

    Public Shared Function hlt() As String
        Return If(gsd(507), gse(507, 12693, 2))
    End Function
    ' end hlt

    Public Shared Function hlu() As String
        Return If(gsd(508), gse(508, 12695, 90))
    End Function
    ' end hlu

    Public Shared Function hlv() As String
        Return If(gsd(509), gse(509, 12785, 2))
    End Function
    ' end hlv

    Public Shared Function hlw() As String
        Return If(gsd(510), gse(510, 12787, 119))
    End Function
    ' end hlw

    Public Shared Function hlx() As String
        Return If(gsd(511), gse(511, 12906, 2))
    End Function
    ' end hlx

    Public Shared Function hly() As String
        Return If(gsd(512), gse(512, 12908, 71))
    End Function
    ' end hly

    Public Shared Function hlz() As String
        Return If(gsd(513), gse(513, 12979, 2))
    End Function
    ' end hlz

    Public Shared Function hma() As String
        Return If(gsd(514), gse(514, 12981, 96))
    End Function
    ' end hma

    Public Shared Function hmb() As String
        Return If(gsd(515), gse(515, 13077, 2))
    End Function
    ' end hmb

    Public Shared Function hmc() As String
        Return If(gsd(516), gse(516, 13079, 75))
    End Function
    ' end hmc

    Public Shared Function hmd() As String
        Return If(gsd(517), gse(517, 13154, 2))
    End Function
    ' end hmd

    Public Shared Function hme() As String
        Return If(gsd(518), gse(518, 13156, 140))
    End Function
    ' end hme

    Public Shared Function hmf() As String
        Return If(gsd(519), gse(519, 13296, 2))
    End Function
    ' end hmf

    Public Shared Function hmg() As String
        Return If(gsd(520), gse(520, 13298, 62))
    End Function
    ' end hmg

    Public Shared Function hmh() As String
        Return If(gsd(521), gse(521, 13360, 2))
    End Function
    ' end hmh

    Public Shared Function hmi() As String
        Return If(gsd(522), gse(522, 13362, 54))
    End Function
    ' end hmi

    Public Shared Function hmj() As String
        Return If(gsd(523), gse(523, 13416, 2))
    End Function
    ' end hmj

    Public Shared Function hmk() As String
        Return If(gsd(524), gse(524, 13418, 54))
    End Function
    ' end hmk

    Public Shared Function hml() As String
        Return If(gsd(525), gse(525, 13472, 2))
    End Function
    ' end hml

    Public Shared Function hmm() As String
        Return If(gsd(526), gse(526, 13474, 49))
    End Function
    ' end hmm

    Public Shared Function hmn() As String
        Return If(gsd(527), gse(527, 13523, 2))
    End Function
    ' end hmn

    Public Shared Function hmo() As String
        Return If(gsd(528), gse(528, 13525, 60))
    End Function
    ' end hmo

    Public Shared Function hmp() As String
        Return If(gsd(529), gse(529, 13585, 2))
    End Function
    ' end hmp

    Public Shared Function hmq() As String
        Return If(gsd(530), gse(530, 13587, 65))
    End Function
    ' end hmq

    Public Shared Function hmr() As String
        Return If(gsd(531), gse(531, 13652, 2))
    End Function
    ' end hmr

    Public Shared Function hms() As String
        Return If(gsd(532), gse(532, 13654, 50))
    End Function
    ' end hms

    Public Shared Function hmt() As String
        Return If(gsd(533), gse(533, 13704, 2))
    End Function
    ' end hmt

    Public Shared Function hmu() As String
        Return If(gsd(534), gse(534, 13706, 72))
    End Function
    ' end hmu

    Public Shared Function hmv() As String
        Return If(gsd(535), gse(535, 13778, 2))
    End Function
    ' end hmv

    Public Shared Function hmw() As String
        Return If(gsd(536), gse(536, 13780, 27))
    End Function
    ' end hmw

    Public Shared Function hmx() As String
        Return If(gsd(537), gse(537, 13807, 2))
    End Function
    ' end hmx

    Public Shared Function hmy() As String
        Return If(gsd(538), gse(538, 13809, 35))
    End Function
    ' end hmy

    Public Shared Function hmz() As String
        Return If(gsd(539), gse(539, 13844, 43))
    End Function
    ' end hmz

    Public Shared Function hna() As String
        Return If(gsd(540), gse(540, 13887, 36))
    End Function
    ' end hna

    Public Shared Function hnb() As String
        Return If(gsd(541), gse(541, 13923, 50))
    End Function
    ' end hnb

    Public Shared Function hnc() As String
        Return If(gsd(542), gse(542, 13973, 66))
    End Function
    ' end hnc

    Public Shared Function hnd() As String
        Return If(gsd(543), gse(543, 14039, 59))
    End Function
    ' end hnd

    Public Shared Function hne() As String
        Return If(gsd(544), gse(544, 14098, 2))
    End Function
    ' end hne

    Public Shared Function hnf() As String
        Return If(gsd(545), gse(545, 14100, 80))
    End Function
    ' end hnf

    Public Shared Function hng() As String
        Return If(gsd(546), gse(546, 14180, 2))
    End Function
    ' end hng

    Public Shared Function hnh() As String
        Return If(gsd(547), gse(547, 14182, 101))
    End Function
    ' end hnh

    Public Shared Function hni() As String
        Return If(gsd(548), gse(548, 14283, 2))
    End Function
    ' end hni

    Public Shared Function hnj() As String
        Return If(gsd(549), gse(549, 14285, 91))
    End Function
    ' end hnj

    Public Shared Function hnk() As String
        Return If(gsd(550), gse(550, 14376, 2))
    End Function
    ' end hnk

    Public Shared Function hnl() As String
        Return If(gsd(551), gse(551, 14378, 54))
    End Function
    ' end hnl

    Public Shared Function hnm() As String
        Return If(gsd(552), gse(552, 14432, 2))
    End Function
    ' end hnm

    Public Shared Function hnn() As String
        Return If(gsd(553), gse(553, 14434, 56))
    End Function
    ' end hnn

    Public Shared Function hno() As String
        Return If(gsd(554), gse(554, 14490, 2))
    End Function
    ' end hno

    Public Shared Function hnp() As String
        Return If(gsd(555), gse(555, 14492, 42))
    End Function
    ' end hnp

    Public Shared Function hnq() As String
        Return If(gsd(556), gse(556, 14534, 2))
    End Function
    ' end hnq

    Public Shared Function hnr() As String
        Return If(gsd(557), gse(557, 14536, 69))
    End Function
    ' end hnr

    Public Shared Function hns() As String
        Return If(gsd(558), gse(558, 14605, 2))
    End Function
    ' end hns

    Public Shared Function hnt() As String
        Return If(gsd(559), gse(559, 14607, 60))
    End Function
    ' end hnt

    Public Shared Function hnu() As String
        Return If(gsd(560), gse(560, 14667, 2))
    End Function
    ' end hnu

    Public Shared Function hnv() As String
        Return If(gsd(561), gse(561, 14669, 59))
    End Function
    ' end hnv

    Public Shared Function hnw() As String
        Return If(gsd(562), gse(562, 14728, 2))
    End Function
    ' end hnw

    Public Shared Function hnx() As String
        Return If(gsd(563), gse(563, 14730, 48))
    End Function
    ' end hnx

    Public Shared Function hny() As String
        Return If(gsd(564), gse(564, 14778, 2))
    End Function
    ' end hny

    Public Shared Function hnz() As String
        Return If(gsd(565), gse(565, 14780, 44))
    End Function
    ' end hnz

    Public Shared Function hoa() As String
        Return If(gsd(566), gse(566, 14824, 85))
    End Function
    ' end hoa

    Public Shared Function hob() As String
        Return If(gsd(567), gse(567, 14909, 2))
    End Function
    ' end hob

    Public Shared Function hoc() As String
        Return If(gsd(568), gse(568, 14911, 34))
    End Function
    ' end hoc

    Public Shared Function hod() As String
        Return If(gsd(569), gse(569, 14945, 2))
    End Function
    ' end hod

    Public Shared Function hoe() As String
        Return If(gsd(570), gse(570, 14947, 40))
    End Function
    ' end hoe

    Public Shared Function hof() As String
        Return If(gsd(571), gse(571, 14987, 2))
    End Function
    ' end hof

    Public Shared Function hog() As String
        Return If(gsd(572), gse(572, 14989, 42))
    End Function
    ' end hog

    Public Shared Function hoh() As String
        Return If(gsd(573), gse(573, 15031, 2))
    End Function
    ' end hoh

    Public Shared Function hoi() As String
        Return If(gsd(574), gse(574, 15033, 77))
    End Function
    ' end hoi

    Public Shared Function hoj() As String
        Return If(gsd(575), gse(575, 15110, 2))
    End Function
    ' end hoj

    Public Shared Function hok() As String
        Return If(gsd(576), gse(576, 15112, 71))
    End Function
    ' end hok

    Public Shared Function hol() As String
        Return If(gsd(577), gse(577, 15183, 2))
    End Function
    ' end hol

    Public Shared Function hom() As String
        Return If(gsd(578), gse(578, 15185, 166))
    End Function
    ' end hom

    Public Shared Function hon() As String
        Return If(gsd(579), gse(579, 15351, 2))
    End Function
    ' end hon

    Public Shared Function hoo() As String
        Return If(gsd(580), gse(580, 15353, 93))
    End Function
    ' end hoo

    Public Shared Function hop() As String
        Return If(gsd(581), gse(581, 15446, 2))
    End Function
    ' end hop

    Public Shared Function hoq() As String
        Return If(gsd(582), gse(582, 15448, 115))
    End Function
    ' end hoq

    Public Shared Function hor() As String
        Return If(gsd(583), gse(583, 15563, 2))
    End Function
    ' end hor

    Public Shared Function hos() As String
        Return If(gsd(584), gse(584, 15565, 118))
    End Function
    ' end hos

    Public Shared Function hot() As String
        Return If(gsd(585), gse(585, 15683, 39))
    End Function
    ' end hot

    Public Shared Function hou() As String
        Return If(gsd(586), gse(586, 15722, 2))
    End Function
    ' end hou

    Public Shared Function hov() As String
        Return If(gsd(587), gse(587, 15724, 61))
    End Function
    ' end hov

    Public Shared Function how() As String
        Return If(gsd(588), gse(588, 15785, 2))
    End Function
    ' end how

    Public Shared Function hox() As String
        Return If(gsd(589), gse(589, 15787, 30))
    End Function
    ' end hox

    Public Shared Function hoy() As String
        Return If(gsd(590), gse(590, 15817, 2))
    End Function
    ' end hoy

    Public Shared Function hoz() As String
        Return If(gsd(591), gse(591, 15819, 69))
    End Function
    ' end hoz

    Public Shared Function hpa() As String
        Return If(gsd(592), gse(592, 15888, 2))
    End Function
    ' end hpa

    Public Shared Function hpb() As String
        Return If(gsd(593), gse(593, 15890, 74))
    End Function
    ' end hpb

    Public Shared Function hpc() As String
        Return If(gsd(594), gse(594, 15964, 2))
    End Function
    ' end hpc

    Public Shared Function hpd() As String
        Return If(gsd(595), gse(595, 15966, 69))
    End Function
    ' end hpd

    Public Shared Function hpe() As String
        Return If(gsd(596), gse(596, 16035, 2))
    End Function
    ' end hpe

    Public Shared Function hpf() As String
        Return If(gsd(597), gse(597, 16037, 66))
    End Function
    ' end hpf

    Public Shared Function hpg() As String
        Return If(gsd(598), gse(598, 16103, 2))
    End Function
    ' end hpg

    Public Shared Function hph() As String
        Return If(gsd(599), gse(599, 16105, 59))
    End Function
    ' end hph

    Public Shared Function hpi() As String
        Return If(gsd(600), gse(600, 16164, 2))
    End Function
    ' end hpi

    Public Shared Function hpj() As String
        Return If(gsd(601), gse(601, 16166, 39))
    End Function
    ' end hpj

    Public Shared Function hpk() As String
        Return If(gsd(602), gse(602, 16205, 2))
    End Function
    ' end hpk

    Public Shared Function hpl() As String
        Return If(gsd(603), gse(603, 16207, 44))
    End Function
    ' end hpl

    Public Shared Function hpm() As String
        Return If(gsd(604), gse(604, 16251, 2))
    End Function
    ' end hpm

    Public Shared Function hpn() As String
        Return If(gsd(605), gse(605, 16253, 157))
    End Function
    ' end hpn

    Public Shared Function hpo() As String
        Return If(gsd(606), gse(606, 16410, 2))
    End Function
    ' end hpo

    Public Shared Function hpp() As String
        Return If(gsd(607), gse(607, 16412, 89))
    End Function
    ' end hpp

    Public Shared Function hpq() As String
        Return If(gsd(608), gse(608, 16501, 2))
    End Function
    ' end hpq

    Public Shared Function hpr() As String
        Return If(gsd(609), gse(609, 16503, 40))
    End Function
    ' end hpr

    Public Shared Function hps() As String
        Return If(gsd(610), gse(610, 16543, 2))
    End Function
    ' end hps

    Public Shared Function hpt() As String
        Return If(gsd(611), gse(611, 16545, 75))
    End Function
    ' end hpt

    Public Shared Function hpu() As String
        Return If(gsd(612), gse(612, 16620, 2))
    End Function
    ' end hpu

    Public Shared Function hpv() As String
        Return If(gsd(613), gse(613, 16622, 49))
    End Function
    ' end hpv

    Public Shared Function hpw() As String
        Return If(gsd(614), gse(614, 16671, 2))
    End Function
    ' end hpw

    Public Shared Function hpx() As String
        Return If(gsd(615), gse(615, 16673, 48))
    End Function
    ' end hpx

    Public Shared Function hpy() As String
        Return If(gsd(616), gse(616, 16721, 2))
    End Function
    ' end hpy

    Public Shared Function hpz() As String
        Return If(gsd(617), gse(617, 16723, 44))
    End Function
    ' end hpz

    Public Shared Function hqa() As String
        Return If(gsd(618), gse(618, 16767, 2))
    End Function
    ' end hqa

    Public Shared Function hqb() As String
        Return If(gsd(619), gse(619, 16769, 37))
    End Function
    ' end hqb

    Public Shared Function hqc() As String
        Return If(gsd(620), gse(620, 16806, 3))
    End Function
    ' end hqc

    Public Shared Function hqd() As String
        Return If(gsd(621), gse(621, 16809, 49))
    End Function
    ' end hqd

    Public Shared Function hqe() As String
        Return If(gsd(622), gse(622, 16858, 3))
    End Function
    ' end hqe

    Public Shared Function hqf() As String
        Return If(gsd(623), gse(623, 16861, 41))
    End Function
    ' end hqf

    Public Shared Function hqg() As String
        Return If(gsd(624), gse(624, 16902, 3))
    End Function
    ' end hqg

    Public Shared Function hqh() As String
        Return If(gsd(625), gse(625, 16905, 41))
    End Function
    ' end hqh

    Public Shared Function hqi() As String
        Return If(gsd(626), gse(626, 16946, 3))
    End Function
    ' end hqi

    Public Shared Function hqj() As String
        Return If(gsd(627), gse(627, 16949, 36))
    End Function
    ' end hqj

    Public Shared Function hqk() As String
        Return If(gsd(628), gse(628, 16985, 3))
    End Function
    ' end hqk

    Public Shared Function hql() As String
        Return If(gsd(629), gse(629, 16988, 44))
    End Function
    ' end hql

    Public Shared Function hqm() As String
        Return If(gsd(630), gse(630, 17032, 3))
    End Function
    ' end hqm

    Public Shared Function hqn() As String
        Return If(gsd(631), gse(631, 17035, 52))
    End Function
    ' end hqn

    Public Shared Function hqo() As String
        Return If(gsd(632), gse(632, 17087, 3))
    End Function
    ' end hqo

    Public Shared Function hqp() As String
        Return If(gsd(633), gse(633, 17090, 37))
    End Function
    ' end hqp

    Public Shared Function hqq() As String
        Return If(gsd(634), gse(634, 17127, 55))
    End Function
    ' end hqq

    Public Shared Function hqr() As String
        Return If(gsd(635), gse(635, 17182, 3))
    End Function
    ' end hqr

    Public Shared Function hqs() As String
        Return If(gsd(636), gse(636, 17185, 80))
    End Function
    ' end hqs

    Public Shared Function hqt() As String
        Return If(gsd(637), gse(637, 17265, 3))
    End Function
    ' end hqt

    Public Shared Function hqu() As String
        Return If(gsd(638), gse(638, 17268, 125))
    End Function
    ' end hqu

    Public Shared Function hqv() As String
        Return If(gsd(639), gse(639, 17393, 3))
    End Function
    ' end hqv

    Public Shared Function hqw() As String
        Return If(gsd(640), gse(640, 17396, 80))
    End Function
    ' end hqw

    Public Shared Function hqx() As String
        Return If(gsd(641), gse(641, 17476, 3))
    End Function
    ' end hqx

    Public Shared Function hqy() As String
        Return If(gsd(642), gse(642, 17479, 78))
    End Function
    ' end hqy

    Public Shared Function hqz() As String
        Return If(gsd(643), gse(643, 17557, 3))
    End Function
    ' end hqz

    Public Shared Function hra() As String
        Return If(gsd(644), gse(644, 17560, 79))
    End Function
    ' end hra

    Public Shared Function hrb() As String
        Return If(gsd(645), gse(645, 17639, 3))
    End Function
    ' end hrb

    Public Shared Function hrc() As String
        Return If(gsd(646), gse(646, 17642, 74))
    End Function
    ' end hrc

    Public Shared Function hrd() As String
        Return If(gsd(647), gse(647, 17716, 3))
    End Function
    ' end hrd

    Public Shared Function hre() As String
        Return If(gsd(648), gse(648, 17719, 66))
    End Function
    ' end hre

    Public Shared Function hrf() As String
        Return If(gsd(649), gse(649, 17785, 3))
    End Function
    ' end hrf

    Public Shared Function hrg() As String
        Return If(gsd(650), gse(650, 17788, 80))
    End Function
    ' end hrg

    Public Shared Function hrh() As String
        Return If(gsd(651), gse(651, 17868, 3))
    End Function
    ' end hrh

    Public Shared Function hri() As String
        Return If(gsd(652), gse(652, 17871, 76))
    End Function
    ' end hri

    Public Shared Function hrj() As String
        Return If(gsd(653), gse(653, 17947, 3))
    End Function
    ' end hrj

    Public Shared Function hrk() As String
        Return If(gsd(654), gse(654, 17950, 111))
    End Function
    ' end hrk

    Public Shared Function hrl() As String
        Return If(gsd(655), gse(655, 18061, 3))
    End Function
    ' end hrl

    Public Shared Function hrm() As String
        Return If(gsd(656), gse(656, 18064, 23))
    End Function
    ' end hrm

    Public Shared Function hrn() As String
        Return If(gsd(657), gse(657, 18087, 3))
    End Function
    ' end hrn

    Public Shared Function hro() As String
        Return If(gsd(658), gse(658, 18090, 99))
    End Function
    ' end hro

    Public Shared Function hrp() As String
        Return If(gsd(659), gse(659, 18189, 3))
    End Function
    ' end hrp

    Public Shared Function hrq() As String
        Return If(gsd(660), gse(660, 18192, 178))
    End Function
    ' end hrq

    Public Shared Function hrr() As String
        Return If(gsd(661), gse(661, 18370, 3))
    End Function
    ' end hrr

    Public Shared Function hrs() As String
        Return If(gsd(662), gse(662, 18373, 77))
    End Function
    ' end hrs

    Public Shared Function hrt() As String
        Return If(gsd(663), gse(663, 18450, 3))
    End Function
    ' end hrt

    Public Shared Function hru() As String
        Return If(gsd(664), gse(664, 18453, 77))
    End Function
    ' end hru

    Public Shared Function hrv() As String
        Return If(gsd(665), gse(665, 18530, 3))
    End Function
    ' end hrv

    Public Shared Function hrw() As String
        Return If(gsd(666), gse(666, 18533, 37))
    End Function
    ' end hrw

    Public Shared Function hrx() As String
        Return If(gsd(667), gse(667, 18570, 3))
    End Function
    ' end hrx

    Public Shared Function hry() As String
        Return If(gsd(668), gse(668, 18573, 102))
    End Function
    ' end hry

    Public Shared Function hrz() As String
        Return If(gsd(669), gse(669, 18675, 3))
    End Function
    ' end hrz

    Public Shared Function hsa() As String
        Return If(gsd(670), gse(670, 18678, 21))
    End Function
    ' end hsa

    Public Shared Function hsb() As String
        Return If(gsd(671), gse(671, 18699, 3))
    End Function
    ' end hsb

    Public Shared Function hsc() As String
        Return If(gsd(672), gse(672, 18702, 81))
    End Function
    ' end hsc

    Public Shared Function hsd() As String
        Return If(gsd(673), gse(673, 18783, 3))
    End Function
    ' end hsd

    Public Shared Function hse() As String
        Return If(gsd(674), gse(674, 18786, 46))
    End Function
    ' end hse

    Public Shared Function hsf() As String
        Return If(gsd(675), gse(675, 18832, 3))
    End Function
    ' end hsf

    Public Shared Function hsg() As String
        Return If(gsd(676), gse(676, 18835, 50))
    End Function
    ' end hsg

    Public Shared Function hsh() As String
        Return If(gsd(677), gse(677, 18885, 3))
    End Function
    ' end hsh

    Public Shared Function hsi() As String
        Return If(gsd(678), gse(678, 18888, 24))
    End Function
    ' end hsi

    Public Shared Function hsj() As String
        Return If(gsd(679), gse(679, 18912, 3))
    End Function
    ' end hsj

    Public Shared Function hsk() As String
        Return If(gsd(680), gse(680, 18915, 136))
    End Function
    ' end hsk

    Public Shared Function hsl() As String
        Return If(gsd(681), gse(681, 19051, 3))
    End Function
    ' end hsl

    Public Shared Function hsm() As String
        Return If(gsd(682), gse(682, 19054, 92))
    End Function
    ' end hsm

    Public Shared Function hsn() As String
        Return If(gsd(683), gse(683, 19146, 3))
    End Function
    ' end hsn

    Public Shared Function hso() As String
        Return If(gsd(684), gse(684, 19149, 83))
    End Function
    ' end hso

    Public Shared Function hsp() As String
        Return If(gsd(685), gse(685, 19232, 3))
    End Function
    ' end hsp

    Public Shared Function hsq() As String
        Return If(gsd(686), gse(686, 19235, 74))
    End Function
    ' end hsq

    Public Shared Function hsr() As String
        Return If(gsd(687), gse(687, 19309, 3))
    End Function
    ' end hsr

    Public Shared Function hss() As String
        Return If(gsd(688), gse(688, 19312, 68))
    End Function
    ' end hss

    Public Shared Function hst() As String
        Return If(gsd(689), gse(689, 19380, 3))
    End Function
    ' end hst

    Public Shared Function hsu() As String
        Return If(gsd(690), gse(690, 19383, 86))
    End Function
    ' end hsu

    Public Shared Function hsv() As String
        Return If(gsd(691), gse(691, 19469, 3))
    End Function
    ' end hsv

    Public Shared Function hsw() As String
        Return If(gsd(692), gse(692, 19472, 107))
    End Function
    ' end hsw

    Public Shared Function hsx() As String
        Return If(gsd(693), gse(693, 19579, 3))
    End Function
    ' end hsx

    Public Shared Function hsy() As String
        Return If(gsd(694), gse(694, 19582, 75))
    End Function
    ' end hsy

    Public Shared Function hsz() As String
        Return If(gsd(695), gse(695, 19657, 3))
    End Function
    ' end hsz

    Public Shared Function hta() As String
        Return If(gsd(696), gse(696, 19660, 156))
    End Function
    ' end hta

    Public Shared Function htb() As String
        Return If(gsd(697), gse(697, 19816, 3))
    End Function
    ' end htb

    Public Shared Function htc() As String
        Return If(gsd(698), gse(698, 19819, 57))
    End Function
    ' end htc

    Public Shared Function htd() As String
        Return If(gsd(699), gse(699, 19876, 3))
    End Function
    ' end htd

    Public Shared Function hte() As String
        Return If(gsd(700), gse(700, 19879, 75))
    End Function
    ' end hte

    Public Shared Function htf() As String
        Return If(gsd(701), gse(701, 19954, 3))
    End Function
    ' end htf

    Public Shared Function htg() As String
        Return If(gsd(702), gse(702, 19957, 60))
    End Function
    ' end htg

    Public Shared Function hth() As String
        Return If(gsd(703), gse(703, 20017, 3))
    End Function
    ' end hth

    Public Shared Function hti() As String
        Return If(gsd(704), gse(704, 20020, 75))
    End Function
    ' end hti

    Public Shared Function htj() As String
        Return If(gsd(705), gse(705, 20095, 3))
    End Function
    ' end htj

    Public Shared Function htk() As String
        Return If(gsd(706), gse(706, 20098, 107))
    End Function
    ' end htk

    Public Shared Function htl() As String
        Return If(gsd(707), gse(707, 20205, 3))
    End Function
    ' end htl

    Public Shared Function htm() As String
        Return If(gsd(708), gse(708, 20208, 186))
    End Function
    ' end htm

    Public Shared Function htn() As String
        Return If(gsd(709), gse(709, 20394, 3))
    End Function
    ' end htn

    Public Shared Function hto() As String
        Return If(gsd(710), gse(710, 20397, 81))
    End Function
    ' end hto

    Public Shared Function htp() As String
        Return If(gsd(711), gse(711, 20478, 3))
    End Function
    ' end htp

    Public Shared Function htq() As String
        Return If(gsd(712), gse(712, 20481, 72))
    End Function
    ' end htq

    Public Shared Function htr() As String
        Return If(gsd(713), gse(713, 20553, 3))
    End Function
    ' end htr

    Public Shared Function hts() As String
        Return If(gsd(714), gse(714, 20556, 75))
    End Function
    ' end hts

    Public Shared Function htt() As String
        Return If(gsd(715), gse(715, 20631, 3))
    End Function
    ' end htt

    Public Shared Function htu() As String
        Return If(gsd(716), gse(716, 20634, 68))
    End Function
    ' end htu

    Public Shared Function htv() As String
        Return If(gsd(717), gse(717, 20702, 3))
    End Function
    ' end htv

#End Region

End Class
' end class hy
End Namespace
