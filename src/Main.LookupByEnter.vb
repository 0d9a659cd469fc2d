Imports System.IO
Imports System.Net

Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles a key press in the lookup field. On Enter it sends one request to the geolocation
    ''' service, hands the response to GeoIP(), and picks a flag image from TextBox9. If any step
    ''' throws, it logs the failure, tells the user, and resets all twelve text boxes.
    ''' </summary>
    Private Sub HandleLookupKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        ' Only Enter starts a lookup; every other key falls through and nothing is sent. Pressing
        ' Enter again repeats the whole request, even for the same text.
        If e.KeyCode = Keys.Enter Then
            ' This log entry is added before the request is sent, so it appears for every Enter
            ' press, including lookups that later fail and add the failure entry in the Catch
            ' block.
            Log.LogListBox.Items.Add(LocalizedStrings.StringTable.GetString(17556))

            ' The Try block spans the request, the read, GeoIP() and the flag selection, so the
            ' caller never sees an exception from this handler. Every failure is turned into a log
            ' entry and a message box.
            Try

                ' The request address is the string-table prefix with the text of TextBox1
                ' appended directly after it. With an empty TextBox1 the request goes to the
                ' prefix alone, and the outcome depends on how the service answers that.
                Dim httpRequest As HttpWebRequest = DirectCast(WebRequest.Create(LocalizedStrings.StringTable.GetString(17580) + TextBox1.Text), HttpWebRequest)
                ' GetResponse blocks the UI thread until the service answers or the request fails,
                ' so the form stops responding for the whole round trip. HttpWebRequest raises a
                ' WebException for a failed connection or a non-success status, and that exception
                ' lands in the Catch block below.
                Dim httpResponse As HttpWebResponse = DirectCast(httpRequest.GetResponse(), HttpWebResponse)
                ' The response stream is read through a StreamReader using its default encoding,
                ' which detects a byte order mark and otherwise reads the body as UTF-8.
                Dim receiveStream As Stream = httpResponse.GetResponseStream()
                Dim readStream As New StreamReader(receiveStream)
                ' The whole response body is read into _cachedText before GeoIP() is called, so
                ' any use of _cachedText inside GeoIP() sees this lookup's response rather than an
                ' earlier one. ReadToEnd returns an empty string for an empty body.
                _cachedText = readStream.ReadToEnd
                httpResponse.Close()
                ' GeoIP() must run before the flag comparisons. They all read TextBox9 afterwards,
                ' so they see whatever text TextBox9 holds once GeoIP() returns, not what it held
                ' before the request.
                GeoIP()
                ' Each If below is independent, with no ElseIf, so every comparison runs on every
                ' lookup. If two string-table entries ever held the same text, the later line
                ' would win. If no entry matches, PictureBox1 keeps whatever image it showed
                ' before, which may be the previous lookup's flag. To add a country, add one more
                ' line pairing a string-table entry with a resource image. The order of the lines
                ' only matters when entries match the same text.
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(17704) Then PictureBox1.Image = My.Resources.jo
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(17712) Then PictureBox1.Image = My.Resources.af
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(17720) Then PictureBox1.Image = My.Resources.al
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(17728) Then PictureBox1.Image = My.Resources.dz
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(17736) Then PictureBox1.Image = My.Resources.ad
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(17744) Then PictureBox1.Image = My.Resources.ao
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(17752) Then PictureBox1.Image = My.Resources.ai
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(17760) Then PictureBox1.Image = My.Resources.ag
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(17768) Then PictureBox1.Image = My.Resources.ar
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(17776) Then PictureBox1.Image = My.Resources.am
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(17784) Then PictureBox1.Image = My.Resources.aw
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(17792) Then PictureBox1.Image = My.Resources.au
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(17800) Then PictureBox1.Image = My.Resources.at
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(17808) Then PictureBox1.Image = My.Resources.az
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(17816) Then PictureBox1.Image = My.Resources.bs
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(17824) Then PictureBox1.Image = My.Resources.bd
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(17832) Then PictureBox1.Image = My.Resources.bh
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(17840) Then PictureBox1.Image = My.Resources.bb
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(17848) Then PictureBox1.Image = My.Resources.by
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(17856) Then PictureBox1.Image = My.Resources.be
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(17864) Then PictureBox1.Image = My.Resources.bz
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(17872) Then PictureBox1.Image = My.Resources.bj
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(17880) Then PictureBox1.Image = My.Resources.bm
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(17888) Then PictureBox1.Image = My.Resources.bt
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(17896) Then PictureBox1.Image = My.Resources.bo
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(17904) Then PictureBox1.Image = My.Resources.ba
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(17912) Then PictureBox1.Image = My.Resources.bw
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(17920) Then PictureBox1.Image = My.Resources.br
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(17928) Then PictureBox1.Image = My.Resources.io
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(17936) Then PictureBox1.Image = My.Resources.vg
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(17944) Then PictureBox1.Image = My.Resources.bn
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(17952) Then PictureBox1.Image = My.Resources.bg
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(17960) Then PictureBox1.Image = My.Resources.bf
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(17968) Then PictureBox1.Image = My.Resources.mm
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(17976) Then PictureBox1.Image = My.Resources.bi
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(17984) Then PictureBox1.Image = My.Resources.kh
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(17992) Then PictureBox1.Image = My.Resources.cm
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18000) Then PictureBox1.Image = My.Resources.ca
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18008) Then PictureBox1.Image = My.Resources.cv
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18016) Then PictureBox1.Image = My.Resources.ky
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18024) Then PictureBox1.Image = My.Resources.cf
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18032) Then PictureBox1.Image = My.Resources.td
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18040) Then PictureBox1.Image = My.Resources.cl
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18048) Then PictureBox1.Image = My.Resources.cn
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18056) Then PictureBox1.Image = My.Resources.cx
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18064) Then PictureBox1.Image = My.Resources.cc
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18072) Then PictureBox1.Image = My.Resources.co
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18080) Then PictureBox1.Image = My.Resources.km
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18088) Then PictureBox1.Image = My.Resources.ck
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18096) Then PictureBox1.Image = My.Resources.cr
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18104) Then PictureBox1.Image = My.Resources.hr
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18112) Then PictureBox1.Image = My.Resources.cu
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18120) Then PictureBox1.Image = My.Resources.cy
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18128) Then PictureBox1.Image = My.Resources.cz
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18136) Then PictureBox1.Image = My.Resources.cd
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18144) Then PictureBox1.Image = My.Resources.dk
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18152) Then PictureBox1.Image = My.Resources.dj
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18160) Then PictureBox1.Image = My.Resources.dm
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18168) Then PictureBox1.Image = My.Resources.ec
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18176) Then PictureBox1.Image = My.Resources.eg
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18184) Then PictureBox1.Image = My.Resources.sv
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18192) Then PictureBox1.Image = My.Resources.gq
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18200) Then PictureBox1.Image = My.Resources.er
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18208) Then PictureBox1.Image = My.Resources.ee
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18216) Then PictureBox1.Image = My.Resources.et
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18224) Then PictureBox1.Image = My.Resources.fk
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18232) Then PictureBox1.Image = My.Resources.fo
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18240) Then PictureBox1.Image = My.Resources.fj
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18248) Then PictureBox1.Image = My.Resources.fi
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18256) Then PictureBox1.Image = My.Resources.fr
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18264) Then PictureBox1.Image = My.Resources.pf
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18272) Then PictureBox1.Image = My.Resources.ga
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18280) Then PictureBox1.Image = My.Resources.gm
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18288) Then PictureBox1.Image = My.Resources.ge
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18296) Then PictureBox1.Image = My.Resources.de
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18304) Then PictureBox1.Image = My.Resources.gh
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18312) Then PictureBox1.Image = My.Resources.gi
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18320) Then PictureBox1.Image = My.Resources.gr
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18328) Then PictureBox1.Image = My.Resources.gl
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18336) Then PictureBox1.Image = My.Resources.gd
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18344) Then PictureBox1.Image = My.Resources.gu
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18352) Then PictureBox1.Image = My.Resources.gt
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18360) Then PictureBox1.Image = My.Resources.gn
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18368) Then PictureBox1.Image = My.Resources.gw
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18376) Then PictureBox1.Image = My.Resources.gy
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18384) Then PictureBox1.Image = My.Resources.ht
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18392) Then PictureBox1.Image = My.Resources.va
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18400) Then PictureBox1.Image = My.Resources.hn
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18408) Then PictureBox1.Image = My.Resources.hk
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18416) Then PictureBox1.Image = My.Resources.hu
                ' The resource names _in, _is, _me and _to carry a leading underscore because In,
                ' Is, Me and To are Visual Basic keywords and cannot stand alone as property
                ' names. Keep the underscore when adding or renaming resources with such names.
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18424) Then PictureBox1.Image = My.Resources._in
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18432) Then PictureBox1.Image = My.Resources._is
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18440) Then PictureBox1.Image = My.Resources.id
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18448) Then PictureBox1.Image = My.Resources.ir
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18456) Then PictureBox1.Image = My.Resources.iq
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18464) Then PictureBox1.Image = My.Resources.ie
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18472) Then PictureBox1.Image = My.Resources.il
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18480) Then PictureBox1.Image = My.Resources.it
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18488) Then PictureBox1.Image = My.Resources.ci
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18496) Then PictureBox1.Image = My.Resources.jm
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18504) Then PictureBox1.Image = My.Resources.jp
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18512) Then PictureBox1.Image = My.Resources.kz
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18520) Then PictureBox1.Image = My.Resources.ke
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18528) Then PictureBox1.Image = My.Resources.ki
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18536) Then PictureBox1.Image = My.Resources.kw
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18544) Then PictureBox1.Image = My.Resources.kg
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18552) Then PictureBox1.Image = My.Resources.la
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18560) Then PictureBox1.Image = My.Resources.lv
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18568) Then PictureBox1.Image = My.Resources.lb
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18576) Then PictureBox1.Image = My.Resources.ls
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18584) Then PictureBox1.Image = My.Resources.lr
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18592) Then PictureBox1.Image = My.Resources.ly
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18600) Then PictureBox1.Image = My.Resources.li
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18608) Then PictureBox1.Image = My.Resources.lt
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18616) Then PictureBox1.Image = My.Resources.lu
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18624) Then PictureBox1.Image = My.Resources.mo
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18632) Then PictureBox1.Image = My.Resources.mk
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18640) Then PictureBox1.Image = My.Resources.mg
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18648) Then PictureBox1.Image = My.Resources.mw
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18656) Then PictureBox1.Image = My.Resources.my
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18664) Then PictureBox1.Image = My.Resources.mv
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18672) Then PictureBox1.Image = My.Resources.ml
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18680) Then PictureBox1.Image = My.Resources.mt
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18688) Then PictureBox1.Image = My.Resources.mh
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18696) Then PictureBox1.Image = My.Resources.mr
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18704) Then PictureBox1.Image = My.Resources.mu
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18712) Then PictureBox1.Image = My.Resources.yt
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18720) Then PictureBox1.Image = My.Resources.mx
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18728) Then PictureBox1.Image = My.Resources.fm
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18736) Then PictureBox1.Image = My.Resources.md
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18744) Then PictureBox1.Image = My.Resources.mc
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18752) Then PictureBox1.Image = My.Resources.mn
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18760) Then PictureBox1.Image = My.Resources._me
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18768) Then PictureBox1.Image = My.Resources.ms
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18776) Then PictureBox1.Image = My.Resources.ma
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18784) Then PictureBox1.Image = My.Resources.mz
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18792) Then PictureBox1.Image = My.Resources.na
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18800) Then PictureBox1.Image = My.Resources.nr
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18808) Then PictureBox1.Image = My.Resources.np
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18816) Then PictureBox1.Image = My.Resources.nl
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18824) Then PictureBox1.Image = My.Resources.an
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18832) Then PictureBox1.Image = My.Resources.nc
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18840) Then PictureBox1.Image = My.Resources.nz
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18848) Then PictureBox1.Image = My.Resources.ni
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18856) Then PictureBox1.Image = My.Resources.ne
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18864) Then PictureBox1.Image = My.Resources.ng
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18872) Then PictureBox1.Image = My.Resources.nu
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18880) Then PictureBox1.Image = My.Resources.kp
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18888) Then PictureBox1.Image = My.Resources.mp
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18896) Then PictureBox1.Image = My.Resources.no
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18904) Then PictureBox1.Image = My.Resources.om
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18912) Then PictureBox1.Image = My.Resources.pk
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18920) Then PictureBox1.Image = My.Resources.pw
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18928) Then PictureBox1.Image = My.Resources.pa
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18936) Then PictureBox1.Image = My.Resources.pg
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18944) Then PictureBox1.Image = My.Resources.py
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18952) Then PictureBox1.Image = My.Resources.pe
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18960) Then PictureBox1.Image = My.Resources.ph
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18968) Then PictureBox1.Image = My.Resources.pn
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18976) Then PictureBox1.Image = My.Resources.pl
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18984) Then PictureBox1.Image = My.Resources.pt
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(18992) Then PictureBox1.Image = My.Resources.pr
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(19000) Then PictureBox1.Image = My.Resources.qa
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(19008) Then PictureBox1.Image = My.Resources.cg
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(19016) Then PictureBox1.Image = My.Resources.ro
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(19024) Then PictureBox1.Image = My.Resources.ru
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(19032) Then PictureBox1.Image = My.Resources.rw
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(19040) Then PictureBox1.Image = My.Resources.sh
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(19048) Then PictureBox1.Image = My.Resources.kn
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(19056) Then PictureBox1.Image = My.Resources.lc
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(19064) Then PictureBox1.Image = My.Resources.pm
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(19072) Then PictureBox1.Image = My.Resources.vc
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(19080) Then PictureBox1.Image = My.Resources.ws
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(19088) Then PictureBox1.Image = My.Resources.sm
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(19096) Then PictureBox1.Image = My.Resources.st
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(19104) Then PictureBox1.Image = My.Resources.sa
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(19112) Then PictureBox1.Image = My.Resources.sn
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(19120) Then PictureBox1.Image = My.Resources.rs
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(19128) Then PictureBox1.Image = My.Resources.sc
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(19136) Then PictureBox1.Image = My.Resources.sl
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(19144) Then PictureBox1.Image = My.Resources.sg
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(19152) Then PictureBox1.Image = My.Resources.sk
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(19160) Then PictureBox1.Image = My.Resources.si
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(19168) Then PictureBox1.Image = My.Resources.sb
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(19176) Then PictureBox1.Image = My.Resources.so
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(19184) Then PictureBox1.Image = My.Resources.za
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(19192) Then PictureBox1.Image = My.Resources.kr
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(19200) Then PictureBox1.Image = My.Resources.es
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(19208) Then PictureBox1.Image = My.Resources.lk
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(19216) Then PictureBox1.Image = My.Resources.sd
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(19224) Then PictureBox1.Image = My.Resources.sr
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(19232) Then PictureBox1.Image = My.Resources.sj
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(19240) Then PictureBox1.Image = My.Resources.sz
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(19248) Then PictureBox1.Image = My.Resources.se
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(19256) Then PictureBox1.Image = My.Resources.ch
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(19264) Then PictureBox1.Image = My.Resources.sy
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(19272) Then PictureBox1.Image = My.Resources.tw
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(19280) Then PictureBox1.Image = My.Resources.tj
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(19288) Then PictureBox1.Image = My.Resources.tz
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(19296) Then PictureBox1.Image = My.Resources.th
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(19304) Then PictureBox1.Image = My.Resources.tl
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(19312) Then PictureBox1.Image = My.Resources.tg
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(19320) Then PictureBox1.Image = My.Resources.tk
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(19328) Then PictureBox1.Image = My.Resources._to
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(19336) Then PictureBox1.Image = My.Resources.tt
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(19344) Then PictureBox1.Image = My.Resources.tn
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(19352) Then PictureBox1.Image = My.Resources.tr
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(19360) Then PictureBox1.Image = My.Resources.tm
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(19368) Then PictureBox1.Image = My.Resources.tc
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(19376) Then PictureBox1.Image = My.Resources.tv
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(19384) Then PictureBox1.Image = My.Resources.ug
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(19392) Then PictureBox1.Image = My.Resources.ua
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(19400) Then PictureBox1.Image = My.Resources.ae
                ' Like every line in this chain, this one compares the whole text of TextBox9 with
                ' a single string-table entry. It selects nothing if the text has extra spaces or
                ' any other difference from that entry.
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(19408) Then PictureBox1.Image = My.Resources.gb
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(19416) Then PictureBox1.Image = My.Resources.us
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(19424) Then PictureBox1.Image = My.Resources.uy
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(19432) Then PictureBox1.Image = My.Resources.vi
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(19440) Then PictureBox1.Image = My.Resources.uz
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(19448) Then PictureBox1.Image = My.Resources.vu
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(19456) Then PictureBox1.Image = My.Resources.ve
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(19464) Then PictureBox1.Image = My.Resources.vn
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(19472) Then PictureBox1.Image = My.Resources.wf
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(19480) Then PictureBox1.Image = My.Resources.eh
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(19488) Then PictureBox1.Image = My.Resources.ye
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(19496) Then PictureBox1.Image = My.Resources.zm
                If TextBox9.Text = LocalizedStrings.StringTable.GetString(19504) Then PictureBox1.Image = My.Resources.zw
            Catch ex As Exception
                ' Any exception raised anywhere in the Try block ends up here: building the
                ' request, the network call, reading the stream, GeoIP(), or loading a flag
                ' resource. A failure after some flag lines have already run still leads to the
                ' full reset below.
                Log.LogListBox.Items.Add(LocalizedStrings.StringTable.GetString(19512))

                ' MsgBox is modal, so the text boxes below are reset only after the user dismisses
                ' the message. Until then they still show whatever they held when the exception
                ' was raised.
                MsgBox(LocalizedStrings.StringTable.GetString(19552))

                ' TextBox1 is reset along with the result fields, so after a failure the text the
                ' user typed is replaced and must be entered again.
                TextBox1.Text = LocalizedStrings.StringTable.GetString(19698)
                TextBox2.Text = LocalizedStrings.StringTable.GetString(19716)
                TextBox3.Text = LocalizedStrings.StringTable.GetString(19734)
                TextBox4.Text = LocalizedStrings.StringTable.GetString(19752)
                TextBox5.Text = LocalizedStrings.StringTable.GetString(19770)
                TextBox6.Text = LocalizedStrings.StringTable.GetString(19788)
                TextBox7.Text = LocalizedStrings.StringTable.GetString(19806)
                TextBox8.Text = LocalizedStrings.StringTable.GetString(19824)
                ' TextBox9 is reset here too, but PictureBox1 is not touched in this block, so the
                ' flag from the last matching lookup stays on screen after a failed one.
                TextBox9.Text = LocalizedStrings.StringTable.GetString(19842)
                TextBox10.Text = LocalizedStrings.StringTable.GetString(19860)
                TextBox11.Text = LocalizedStrings.StringTable.GetString(19878)
                ' These twelve assignments cover TextBox1 through TextBox12. A text box added to
                ' the form later would keep its old value after a failure unless it is reset here
                ' as well.
                TextBox12.Text = LocalizedStrings.StringTable.GetString(19896)
            End Try
        End If

    End Sub
End Class
