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
                Dim httpRequest As HttpWebRequest = DirectCast(WebRequest.Create(LocalizedStrings.StringTable.GetString(17580) + GetTextBox1().Text), HttpWebRequest)
                ' GetResponse blocks the UI thread until the service answers or the request fails,
                ' so the form stops responding for the whole round trip. HttpWebRequest raises a
                ' WebException for a failed connection or a non-success status, and that exception
                ' lands in the Catch block below.
                Dim httpResponse As HttpWebResponse = DirectCast(httpRequest.GetResponse(), HttpWebResponse)
                ' The response stream is read through a StreamReader using its default encoding,
                ' which detects a byte order mark and otherwise reads the body as UTF-8.
                Dim receiveStream As Stream = httpResponse.GetResponseStream()
                ' The reader pulls the body from the response stream while ReadToEnd runs, so the
                ' body is still arriving over the network during the read. A connection that drops
                ' partway through raises its exception from ReadToEnd, which is still inside the
                ' Try, and so ends in the same log entry, message box and reset as a request that
                ' failed outright.
                Dim readStream As New StreamReader(receiveStream)
                ' The whole response body is read into _cachedText before GeoIP() is called, so
                ' any use of _cachedText inside GeoIP() sees this lookup's response rather than an
                ' earlier one. ReadToEnd returns an empty string for an empty body.
                _cachedText = readStream.ReadToEnd
                ' Close comes after ReadToEnd because closing the response also closes the stream
                ' the reader draws from. Moved above the read, the read would fail and the Catch
                ' block would reset the form on every lookup. Closing at this point releases the
                ' connection before GeoIP() and the long flag chain run.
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
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(17704) Then GetPictureBox1().Image = My.Resources.jo
                ' Worked case: if GeoIP() leaves TextBox9 holding exactly the text of entry 17712,
                ' the line above fails and this line sets the af image. Every later line still
                ' compares and fails, so PictureBox1 ends on af, and would end on another image
                ' only if a later entry held the same text.
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(17712) Then GetPictureBox1().Image = My.Resources.af
                ' No line in the chain writes TextBox9, so every comparison sees the text GeoIP()
                ' left there. GetTextBox9() and GetString are called again on each line, which
                ' makes two calls per comparison, but the left side of the test stays the same
                ' from the first line to the last.
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(17720) Then GetPictureBox1().Image = My.Resources.al
                ' The = operator on strings follows the project's Option Compare setting. Under
                ' Binary, the Visual Basic default, the match is case-sensitive, so text that
                ' differs from an entry only in letter case selects no image. Under Option Compare
                ' Text the same line would match.
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(17728) Then GetPictureBox1().Image = My.Resources.dz
                ' Visual Basic's string = treats Nothing and an empty string as equal, and a
                ' TextBox returns an empty string for its Text when it is blank. An entry that is
                ' Nothing or empty would therefore match an empty TextBox9 and set its image.
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(17736) Then GetPictureBox1().Image = My.Resources.ad
                ' An exception thrown on any line of the chain skips every line after it and jumps
                ' straight to the Catch block. The lines below are then never evaluated for that
                ' lookup, so a later line that would have matched never gets the chance to change
                ' the picture.
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(17744) Then GetPictureBox1().Image = My.Resources.ao
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(17752) Then GetPictureBox1().Image = My.Resources.ai
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(17760) Then GetPictureBox1().Image = My.Resources.ag
                ' The key and the resource on one line are the only link between a text and its
                ' image. Moving, sorting or merging lines must keep each pair on the same line;
                ' separating them would show the wrong image for a text without raising any error.
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(17768) Then GetPictureBox1().Image = My.Resources.ar
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(17776) Then GetPictureBox1().Image = My.Resources.am
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(17784) Then GetPictureBox1().Image = My.Resources.aw
                ' Resource properties such as au are generated from the names of the resources, so
                ' renaming an image in the resources changes the property name. Every line that
                ' uses the old name then stops compiling until it is updated to match.
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(17792) Then GetPictureBox1().Image = My.Resources.au
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(17800) Then GetPictureBox1().Image = My.Resources.at
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(17808) Then GetPictureBox1().Image = My.Resources.az
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(17816) Then GetPictureBox1().Image = My.Resources.bs
                ' The lines are not in alphabetical order of resource name: jo comes first, and mm
                ' sits between bf and bi. Find an entry by its key or its resource name rather
                ' than by its position; since order only matters for duplicate texts, reordering
                ' leaves the result unchanged otherwise.
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(17824) Then GetPictureBox1().Image = My.Resources.bd
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(17832) Then GetPictureBox1().Image = My.Resources.bh
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(17840) Then GetPictureBox1().Image = My.Resources.bb
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(17848) Then GetPictureBox1().Image = My.Resources.by
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(17856) Then GetPictureBox1().Image = My.Resources.be
                ' Keys in the chain rise by eight per line from 17704 on the first line, so a key
                ' tells you its place: this line's 17864 is 17704 plus 8 times 20, which makes it
                ' the twenty-first comparison. A key that breaks this pattern is worth checking
                ' for a typing slip.
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(17864) Then GetPictureBox1().Image = My.Resources.bz
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(17872) Then GetPictureBox1().Image = My.Resources.bj
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(17880) Then GetPictureBox1().Image = My.Resources.bm
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(17888) Then GetPictureBox1().Image = My.Resources.bt
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(17896) Then GetPictureBox1().Image = My.Resources.bo
                ' A match only changes the picture. It does not stop the chain, alter TextBox9 or
                ' add a log entry, so nothing but the image itself shows which line matched.
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(17904) Then GetPictureBox1().Image = My.Resources.ba
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(17912) Then GetPictureBox1().Image = My.Resources.bw
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(17920) Then GetPictureBox1().Image = My.Resources.br
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(17928) Then GetPictureBox1().Image = My.Resources.io
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(17936) Then GetPictureBox1().Image = My.Resources.vg
                ' In a single-line If the statement after Then runs only when the condition holds,
                ' so a resource property is read only on its matching line. A resource that fails
                ' to load therefore matters only for lookups whose text selects it, and then sends
                ' control to the Catch block.
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(17944) Then GetPictureBox1().Image = My.Resources.bn
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(17952) Then GetPictureBox1().Image = My.Resources.bg
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(17960) Then GetPictureBox1().Image = My.Resources.bf
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(17968) Then GetPictureBox1().Image = My.Resources.mm
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(17976) Then GetPictureBox1().Image = My.Resources.bi
                ' If two lines had the same key with different resources, their conditions would
                ' be identical on every lookup and the later line would always win, so the earlier
                ' resource could never be shown. Two lines with different keys pointing at one
                ' resource cause no conflict.
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(17984) Then GetPictureBox1().Image = My.Resources.kh
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(17992) Then GetPictureBox1().Image = My.Resources.cm
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18000) Then GetPictureBox1().Image = My.Resources.ca
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18008) Then GetPictureBox1().Image = My.Resources.cv
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18016) Then GetPictureBox1().Image = My.Resources.ky
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18024) Then GetPictureBox1().Image = My.Resources.cf
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18032) Then GetPictureBox1().Image = My.Resources.td
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18040) Then GetPictureBox1().Image = My.Resources.cl
                ' The chain runs on the UI thread right after the blocking request, and the form
                ' cannot repaint or take input until the last comparison finishes. The comparisons
                ' are short, but any slow work added to a Then part here lengthens that freeze for
                ' every lookup whose text reaches it.
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18048) Then GetPictureBox1().Image = My.Resources.cn
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18056) Then GetPictureBox1().Image = My.Resources.cx
                ' A new line inserted between two existing ones needs no renumbering of the
                ' others: each key is compared by its value, not by its position, so this line's
                ' key 18064 stays valid wherever the line sits.
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18064) Then GetPictureBox1().Image = My.Resources.cc
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18072) Then GetPictureBox1().Image = My.Resources.co
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18080) Then GetPictureBox1().Image = My.Resources.km
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18088) Then GetPictureBox1().Image = My.Resources.ck
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18096) Then GetPictureBox1().Image = My.Resources.cr
                ' In a single-line If every colon-separated statement after Then belongs to the
                ' condition, so a second action for a match can be appended with a colon and still
                ' runs only on a match. A statement placed on the next line instead would run on
                ' every lookup.
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18104) Then GetPictureBox1().Image = My.Resources.hr
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18112) Then GetPictureBox1().Image = My.Resources.cu
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18120) Then GetPictureBox1().Image = My.Resources.cy
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18128) Then GetPictureBox1().Image = My.Resources.cz
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18136) Then GetPictureBox1().Image = My.Resources.cd
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18144) Then GetPictureBox1().Image = My.Resources.dk
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18152) Then GetPictureBox1().Image = My.Resources.dj
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18160) Then GetPictureBox1().Image = My.Resources.dm
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18168) Then GetPictureBox1().Image = My.Resources.ec
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18176) Then GetPictureBox1().Image = My.Resources.eg
                ' Within one line the left operand is evaluated first: TextBox9's text is read,
                ' then GetString is called with the key, and only after the two strings are
                ' compared is the resource property read, if at all.
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18184) Then GetPictureBox1().Image = My.Resources.sv
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18192) Then GetPictureBox1().Image = My.Resources.gq
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18200) Then GetPictureBox1().Image = My.Resources.er
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18208) Then GetPictureBox1().Image = My.Resources.ee
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18216) Then GetPictureBox1().Image = My.Resources.et
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18224) Then GetPictureBox1().Image = My.Resources.fk
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18232) Then GetPictureBox1().Image = My.Resources.fo
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18240) Then GetPictureBox1().Image = My.Resources.fj
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18248) Then GetPictureBox1().Image = My.Resources.fi
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18256) Then GetPictureBox1().Image = My.Resources.fr
                ' Each matching line hands the resource object straight to PictureBox1's Image
                ' property; the handler keeps no separate record of which key matched, so later
                ' code that needs the match has to compare TextBox9 again.
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18264) Then GetPictureBox1().Image = My.Resources.pf
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18272) Then GetPictureBox1().Image = My.Resources.ga
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18280) Then GetPictureBox1().Image = My.Resources.gm
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18288) Then GetPictureBox1().Image = My.Resources.ge
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18296) Then GetPictureBox1().Image = My.Resources.de
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18304) Then GetPictureBox1().Image = My.Resources.gh
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18312) Then GetPictureBox1().Image = My.Resources.gi
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18320) Then GetPictureBox1().Image = My.Resources.gr
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18328) Then GetPictureBox1().Image = My.Resources.gl
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18336) Then GetPictureBox1().Image = My.Resources.gd
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18344) Then GetPictureBox1().Image = My.Resources.gu
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18352) Then GetPictureBox1().Image = My.Resources.gt
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18360) Then GetPictureBox1().Image = My.Resources.gn
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18368) Then GetPictureBox1().Image = My.Resources.gw
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18376) Then GetPictureBox1().Image = My.Resources.gy
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18384) Then GetPictureBox1().Image = My.Resources.ht
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18392) Then GetPictureBox1().Image = My.Resources.va
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18400) Then GetPictureBox1().Image = My.Resources.hn
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18408) Then GetPictureBox1().Image = My.Resources.hk
                ' Worked position check: 18416 is 17704 plus 8 times 89, so this is the ninetieth
                ' comparison and the last one before the group that uses underscored resource
                ' names.
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18416) Then GetPictureBox1().Image = My.Resources.hu
                ' The resource names _in, _is, _me and _to carry a leading underscore because In,
                ' Is, Me and To are Visual Basic keywords and cannot stand alone as property
                ' names. Keep the underscore when adding or renaming resources with such names.
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18424) Then GetPictureBox1().Image = My.Resources._in
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18432) Then GetPictureBox1().Image = My.Resources._is
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18440) Then GetPictureBox1().Image = My.Resources.id
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18448) Then GetPictureBox1().Image = My.Resources.ir
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18456) Then GetPictureBox1().Image = My.Resources.iq
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18464) Then GetPictureBox1().Image = My.Resources.ie
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18472) Then GetPictureBox1().Image = My.Resources.il
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18480) Then GetPictureBox1().Image = My.Resources.it
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18488) Then GetPictureBox1().Image = My.Resources.ci
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18496) Then GetPictureBox1().Image = My.Resources.jm
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18504) Then GetPictureBox1().Image = My.Resources.jp
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18512) Then GetPictureBox1().Image = My.Resources.kz
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18520) Then GetPictureBox1().Image = My.Resources.ke
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18528) Then GetPictureBox1().Image = My.Resources.ki
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18536) Then GetPictureBox1().Image = My.Resources.kw
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18544) Then GetPictureBox1().Image = My.Resources.kg
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18552) Then GetPictureBox1().Image = My.Resources.la
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18560) Then GetPictureBox1().Image = My.Resources.lv
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18568) Then GetPictureBox1().Image = My.Resources.lb
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18576) Then GetPictureBox1().Image = My.Resources.ls
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18584) Then GetPictureBox1().Image = My.Resources.lr
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18592) Then GetPictureBox1().Image = My.Resources.ly
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18600) Then GetPictureBox1().Image = My.Resources.li
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18608) Then GetPictureBox1().Image = My.Resources.lt
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18616) Then GetPictureBox1().Image = My.Resources.lu
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18624) Then GetPictureBox1().Image = My.Resources.mo
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18632) Then GetPictureBox1().Image = My.Resources.mk
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18640) Then GetPictureBox1().Image = My.Resources.mg
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18648) Then GetPictureBox1().Image = My.Resources.mw
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18656) Then GetPictureBox1().Image = My.Resources.my
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18664) Then GetPictureBox1().Image = My.Resources.mv
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18672) Then GetPictureBox1().Image = My.Resources.ml
                ' GetPictureBox1() is called only on a matching line, because the Then part is
                ' skipped otherwise. On a lookup with exactly one match it runs once for the whole
                ' chain, and on a lookup with no match it never runs.
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18680) Then GetPictureBox1().Image = My.Resources.mt
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18688) Then GetPictureBox1().Image = My.Resources.mh
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18696) Then GetPictureBox1().Image = My.Resources.mr
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18704) Then GetPictureBox1().Image = My.Resources.mu
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18712) Then GetPictureBox1().Image = My.Resources.yt
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18720) Then GetPictureBox1().Image = My.Resources.mx
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18728) Then GetPictureBox1().Image = My.Resources.fm
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18736) Then GetPictureBox1().Image = My.Resources.md
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18744) Then GetPictureBox1().Image = My.Resources.mc
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18752) Then GetPictureBox1().Image = My.Resources.mn
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18760) Then GetPictureBox1().Image = My.Resources._me
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18768) Then GetPictureBox1().Image = My.Resources.ms
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18776) Then GetPictureBox1().Image = My.Resources.ma
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18784) Then GetPictureBox1().Image = My.Resources.mz
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18792) Then GetPictureBox1().Image = My.Resources.na
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18800) Then GetPictureBox1().Image = My.Resources.nr
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18808) Then GetPictureBox1().Image = My.Resources.np
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18816) Then GetPictureBox1().Image = My.Resources.nl
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18824) Then GetPictureBox1().Image = My.Resources.an
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18832) Then GetPictureBox1().Image = My.Resources.nc
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18840) Then GetPictureBox1().Image = My.Resources.nz
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18848) Then GetPictureBox1().Image = My.Resources.ni
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18856) Then GetPictureBox1().Image = My.Resources.ne
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18864) Then GetPictureBox1().Image = My.Resources.ng
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18872) Then GetPictureBox1().Image = My.Resources.nu
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18880) Then GetPictureBox1().Image = My.Resources.kp
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18888) Then GetPictureBox1().Image = My.Resources.mp
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18896) Then GetPictureBox1().Image = My.Resources.no
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18904) Then GetPictureBox1().Image = My.Resources.om
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18912) Then GetPictureBox1().Image = My.Resources.pk
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18920) Then GetPictureBox1().Image = My.Resources.pw
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18928) Then GetPictureBox1().Image = My.Resources.pa
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18936) Then GetPictureBox1().Image = My.Resources.pg
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18944) Then GetPictureBox1().Image = My.Resources.py
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18952) Then GetPictureBox1().Image = My.Resources.pe
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18960) Then GetPictureBox1().Image = My.Resources.ph
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18968) Then GetPictureBox1().Image = My.Resources.pn
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18976) Then GetPictureBox1().Image = My.Resources.pl
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18984) Then GetPictureBox1().Image = My.Resources.pt
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(18992) Then GetPictureBox1().Image = My.Resources.pr
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(19000) Then GetPictureBox1().Image = My.Resources.qa
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(19008) Then GetPictureBox1().Image = My.Resources.cg
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(19016) Then GetPictureBox1().Image = My.Resources.ro
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(19024) Then GetPictureBox1().Image = My.Resources.ru
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(19032) Then GetPictureBox1().Image = My.Resources.rw
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(19040) Then GetPictureBox1().Image = My.Resources.sh
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(19048) Then GetPictureBox1().Image = My.Resources.kn
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(19056) Then GetPictureBox1().Image = My.Resources.lc
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(19064) Then GetPictureBox1().Image = My.Resources.pm
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(19072) Then GetPictureBox1().Image = My.Resources.vc
                ' Even when several lines match, the last assignment is the one left in
                ' PictureBox1 when the handler returns; every earlier assignment in the same
                ' lookup is replaced by it.
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(19080) Then GetPictureBox1().Image = My.Resources.ws
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(19088) Then GetPictureBox1().Image = My.Resources.sm
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(19096) Then GetPictureBox1().Image = My.Resources.st
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(19104) Then GetPictureBox1().Image = My.Resources.sa
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(19112) Then GetPictureBox1().Image = My.Resources.sn
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(19120) Then GetPictureBox1().Image = My.Resources.rs
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(19128) Then GetPictureBox1().Image = My.Resources.sc
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(19136) Then GetPictureBox1().Image = My.Resources.sl
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(19144) Then GetPictureBox1().Image = My.Resources.sg
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(19152) Then GetPictureBox1().Image = My.Resources.sk
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(19160) Then GetPictureBox1().Image = My.Resources.si
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(19168) Then GetPictureBox1().Image = My.Resources.sb
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(19176) Then GetPictureBox1().Image = My.Resources.so
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(19184) Then GetPictureBox1().Image = My.Resources.za
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(19192) Then GetPictureBox1().Image = My.Resources.kr
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(19200) Then GetPictureBox1().Image = My.Resources.es
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(19208) Then GetPictureBox1().Image = My.Resources.lk
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(19216) Then GetPictureBox1().Image = My.Resources.sd
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(19224) Then GetPictureBox1().Image = My.Resources.sr
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(19232) Then GetPictureBox1().Image = My.Resources.sj
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(19240) Then GetPictureBox1().Image = My.Resources.sz
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(19248) Then GetPictureBox1().Image = My.Resources.se
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(19256) Then GetPictureBox1().Image = My.Resources.ch
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(19264) Then GetPictureBox1().Image = My.Resources.sy
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(19272) Then GetPictureBox1().Image = My.Resources.tw
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(19280) Then GetPictureBox1().Image = My.Resources.tj
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(19288) Then GetPictureBox1().Image = My.Resources.tz
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(19296) Then GetPictureBox1().Image = My.Resources.th
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(19304) Then GetPictureBox1().Image = My.Resources.tl
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(19312) Then GetPictureBox1().Image = My.Resources.tg
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(19320) Then GetPictureBox1().Image = My.Resources.tk
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(19328) Then GetPictureBox1().Image = My.Resources._to
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(19336) Then GetPictureBox1().Image = My.Resources.tt
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(19344) Then GetPictureBox1().Image = My.Resources.tn
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(19352) Then GetPictureBox1().Image = My.Resources.tr
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(19360) Then GetPictureBox1().Image = My.Resources.tm
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(19368) Then GetPictureBox1().Image = My.Resources.tc
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(19376) Then GetPictureBox1().Image = My.Resources.tv
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(19384) Then GetPictureBox1().Image = My.Resources.ug
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(19392) Then GetPictureBox1().Image = My.Resources.ua
                ' Worked position check: 19400 is 17704 plus 8 times 212, so this is the two
                ' hundred and thirteenth comparison. The step of eight holds across the
                ' underscored names as well.
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(19400) Then GetPictureBox1().Image = My.Resources.ae
                ' Like every line in this chain, this one compares the whole text of TextBox9 with
                ' a single string-table entry. It selects nothing if the text has extra spaces or
                ' any other difference from that entry.
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(19408) Then GetPictureBox1().Image = My.Resources.gb
                ' Worked case for the last-wins rule: if entries 18000 and 19416 ever held the
                ' same text, both this line and the earlier ca line would match and this one,
                ' running later, would leave the us image on screen. A line appended below the
                ' last one would win over all of them.
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(19416) Then GetPictureBox1().Image = My.Resources.us
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(19424) Then GetPictureBox1().Image = My.Resources.uy
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(19432) Then GetPictureBox1().Image = My.Resources.vi
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(19440) Then GetPictureBox1().Image = My.Resources.uz
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(19448) Then GetPictureBox1().Image = My.Resources.vu
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(19456) Then GetPictureBox1().Image = My.Resources.ve
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(19464) Then GetPictureBox1().Image = My.Resources.vn
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(19472) Then GetPictureBox1().Image = My.Resources.wf
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(19480) Then GetPictureBox1().Image = My.Resources.eh
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(19488) Then GetPictureBox1().Image = My.Resources.ye
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(19496) Then GetPictureBox1().Image = My.Resources.zm
                ' This is the two hundred and twenty-sixth and last comparison, with key 19504 =
                ' 17704 plus 8 times 225. On success control passes straight to End Try and the
                ' handler returns, so a successful lookup adds no log entry beyond the one written
                ' before the request and shows no message.
                If GetTextBox9().Text = LocalizedStrings.StringTable.GetString(19504) Then GetPictureBox1().Image = My.Resources.zw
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
                GetTextBox1().Text = LocalizedStrings.StringTable.GetString(19698)
                ' Each box is reset from its own string-table key, and the keys rise by eighteen
                ' from 19698 for TextBox1 to 19896 for TextBox12. No box is cleared to a literal
                ' empty string, so what each one shows after a failure is whatever its entry
                ' holds.
                GetTextBox2().Text = LocalizedStrings.StringTable.GetString(19716)
                ' Setting Text raises the box's TextChanged event when the new text differs from
                ' the old, so any handler attached to these boxes runs during the reset, one box
                ' at a time, before the next assignment is made.
                GetTextBox3().Text = LocalizedStrings.StringTable.GetString(19734)
                ' No Try surrounds this block, so an exception from any of these assignments skips
                ' the remaining resets and propagates out of the handler to whatever raised the
                ' KeyDown event, with no second message box.
                GetTextBox4().Text = LocalizedStrings.StringTable.GetString(19752)
                ' The boxes are reset in order from TextBox1 upward, so a TextChanged handler on a
                ' lower-numbered box still sees the pre-failure text in every higher-numbered box.
                GetTextBox5().Text = LocalizedStrings.StringTable.GetString(19770)
                ' The same reset runs whether the failure came during the request, during the read
                ' or inside GeoIP(), so any box that changed before the failure is overwritten
                ' along with the others.
                GetTextBox6().Text = LocalizedStrings.StringTable.GetString(19788)
                ' Within this handler the boxes are reset only on failure; a successful lookup
                ' never reaches these lines and leaves every box as it stood when the flag chain
                ' finished.
                GetTextBox7().Text = LocalizedStrings.StringTable.GetString(19806)
                ' Because each box has its own key, changing the text one box shows after a
                ' failure means editing one string-table entry, not this code.
                GetTextBox8().Text = LocalizedStrings.StringTable.GetString(19824)
                ' TextBox9 is reset here too, but PictureBox1 is not touched in this block, so the
                ' flag from the last matching lookup stays on screen after a failed one.
                GetTextBox9().Text = LocalizedStrings.StringTable.GetString(19842)
                ' Worked key check: 19860 is 19698 plus 18 times 9, the tenth assignment in the
                ' reset, which matches TextBox10.
                GetTextBox10().Text = LocalizedStrings.StringTable.GetString(19860)
                ' Worked key check: 19878 is 19698 plus 18 times 10, the eleventh assignment,
                ' which matches TextBox11.
                GetTextBox11().Text = LocalizedStrings.StringTable.GetString(19878)
                ' These twelve assignments cover TextBox1 through TextBox12. A text box added to
                ' the form later would keep its old value after a failure unless it is reset here
                ' as well.
                GetTextBox12().Text = LocalizedStrings.StringTable.GetString(19896)
            End Try
        End If

    End Sub
End Class
