' Handles a Button2 click by sending the contents of TextBox1 to a remote HTTP service, keeping
' the raw reply in the _cachedText field, calling GeoIP, and then picking an embedded resource
' image for PictureBox1 from whatever text TextBox9 holds afterwards. Control runs in one straight
' line on the UI thread: a log entry, a blocking request, a full read, closing the response,
' GeoIP, and then a long run of independent string comparisons. An exception at any point in that
' path goes to a single recovery branch. That branch logs, shows a message box and writes "???"
' into TextBox1 through TextBox12. The Log form's list box gets a progress line before the request
' and another only on failure; this handler adds nothing to it on success.
Imports System.Net
Imports System.IO
Partial Public Class Main
    Inherits Form

    ''' <summary>
    ''' Runs synchronously on the UI thread for each Button2 click, so the form does not repaint or
    ''' respond until the request, GeoIP and every comparison finish or something throws. The sender
    ''' and e arguments are not read.
    ''' </summary>
    Private Sub OnLookupClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' The entry goes through My.Forms.Log, the default instance of the Log form, which Visual
        ' Basic creates on first access if it does not exist yet. It is added before the request
        ' starts, so it appears even when the request then fails and "Timeout.." follows it.
        My.Forms.Log.LogListBox.Items.Add("Checking ip...")
        ' Everything from building the request through the last image comparison sits in one Try.
        ' A failure at any step skips every later step and jumps to the Catch below. This covers a
        ' URL that cannot be parsed (Create throws a UriFormatException), a network error, an
        ' exception inside GeoIP, and a failure while loading a resource image.
        Try

            ' The contents of TextBox1 are sent as the ip parameter as they stand, with no
            ' trimming or encoding. If TextBox1 is empty, the parameter is empty. After a failure
            ' TextBox1 holds "???", so the next click sends that unless the user retypes the
            ' address.
            Dim request As HttpWebRequest = HttpWebRequest.Create("http://www.whatismyip.com/automation/n09230945.asp?ip=" & Me.GetTextBox1().Text)
            ' HttpWebRequest.Create returns a WebRequest, and the assignment above narrows it to
            ' HttpWebRequest implicitly; this succeeds because the scheme is http. GetResponse,
            ' called here without parentheses, sends a GET and blocks until the reply headers
            ' arrive. It throws a WebException on a name or connection failure, on a non-success
            ' HTTP status, or when the default request timeout of 100 seconds passes, and each of
            ' those lands in the Catch.
            Dim response As HttpWebResponse = request.GetResponse
            ' The body stream belongs to the response, so it has to be read completely before
            ' response.Close is called two steps below.
            Dim receiveStream As Stream = response.GetResponseStream
            ' A StreamReader built on a bare stream decodes as UTF-8 unless a byte order mark at
            ' the start of the reply names another encoding. A reply in some other encoding
            ' without a mark is therefore still read as UTF-8.
            Dim readStream As System.IO.StreamReader = New StreamReader(receiveStream)
            ' ReadToEnd pulls the whole body into memory as one string, including any trailing
            ' line break the service sends. The field outlives this call, so the reply stays
            ' readable after the handler ends. It is replaced only after a complete read, so a
            ' click that fails earlier leaves the previous reply in place.
            _cachedText = readStream.ReadToEnd
            ' Closing the response also closes its body stream and frees the connection. Because
            ' this happens before GeoIP, the connection is released even if GeoIP takes a long
            ' time or throws. The StreamReader is not closed separately, but once its stream is
            ' closed it has nothing left to release.
            response.Close()
            ' GeoIP runs only after _cachedText holds the new reply. The comparisons below read
            ' TextBox9 only after GeoIP returns, so whatever text TextBox9 holds at that point,
            ' whether GeoIP set it or it was left from before, decides the image.
            GeoIP()
            ' Each test is a separate If, not an ElseIf, so all of them are evaluated on every
            ' successful click, and each one re-reads TextBox9.Text through GetTextBox9. When
            ' several blocks match, the last one to assign wins; when none matches, PictureBox1
            ' keeps its previous image, possibly from an earlier lookup. Each comparison takes the
            ' whole string with no trimming, so a value with a trailing space or line break
            ' matches nothing. For TextBox9 holding "Canada", only the Canada block assigns,
            ' giving resource ca.
            If Me.GetTextBox9().Text = "United States" Then
                Me.GetPictureBox1().Image = My.Resources.us
            End If
            If Me.GetTextBox9().Text = "Albania" Then
                Me.GetPictureBox1().Image = My.Resources.al
            End If
            If Me.GetTextBox9().Text = "Algeria" Then
                Me.GetPictureBox1().Image = My.Resources.dz
            End If
            If Me.GetTextBox9().Text = "American Samoa" Then
                Me.GetPictureBox1().Image = My.Resources._as
            End If
            If Me.GetTextBox9().Text = "Andorra" Then
                Me.GetPictureBox1().Image = My.Resources.ad
            End If
            If Me.GetTextBox9().Text = "Angola" Then
                Me.GetPictureBox1().Image = My.Resources.ao
            End If
            If Me.GetTextBox9().Text = "Anguilla" Then
                Me.GetPictureBox1().Image = My.Resources.ai
            End If
            If Me.GetTextBox9().Text = "Antigua and Barbuda" Then
                Me.GetPictureBox1().Image = My.Resources.ag
            End If
            If Me.GetTextBox9().Text = "Argentina" Then
                Me.GetPictureBox1().Image = My.Resources.ar
            End If
            If Me.GetTextBox9().Text = "Armenia" Then
                Me.GetPictureBox1().Image = My.Resources.am
            End If
            If Me.GetTextBox9().Text = "Aruba" Then
                Me.GetPictureBox1().Image = My.Resources.aw
            End If
            If Me.GetTextBox9().Text = "Ascension Island" Then
                Me.GetPictureBox1().Image = My.Resources.ac
            End If
            If Me.GetTextBox9().Text = "Australia" Then
                Me.GetPictureBox1().Image = My.Resources.au

            End If
            If Me.GetTextBox9().Text = "Azerbaijan" Then
                Me.GetPictureBox1().Image = My.Resources.az
            End If
            If Me.GetTextBox9().Text = "Bahamas" Then
                Me.GetPictureBox1().Image = My.Resources.bs
            End If
            If Me.GetTextBox9().Text = "Bahrain" Then
                Me.GetPictureBox1().Image = My.Resources.bh
            End If
            If Me.GetTextBox9().Text = "Bangladesh" Then
                Me.GetPictureBox1().Image = My.Resources.bd
            End If
            If Me.GetTextBox9().Text = "Barbados" Then
                Me.GetPictureBox1().Image = My.Resources.bb
            End If
            If Me.GetTextBox9().Text = "Belarus" Then
                Me.GetPictureBox1().Image = My.Resources.by
            End If


            If Me.GetTextBox9().Text = "Belgium" Then
                Me.GetPictureBox1().Image = My.Resources.be
            End If


            If Me.GetTextBox9().Text = "Belize" Then
                Me.GetPictureBox1().Image = My.Resources.bz
            End If
            If Me.GetTextBox9().Text = "Benin" Then
                Me.GetPictureBox1().Image = My.Resources.bj
            End If
            If Me.GetTextBox9().Text = "Bermuda" Then
                Me.GetPictureBox1().Image = My.Resources.bm
            End If
            If Me.GetTextBox9().Text = "Bhutan" Then
                Me.GetPictureBox1().Image = My.Resources.bt
            End If
            If Me.GetTextBox9().Text = "Bolivia" Then
                Me.GetPictureBox1().Image = My.Resources.bo
            End If
            ' The match is on the whole text, so "Bosnia and Herzegovina" is caught here only when
            ' written in full. The shorter "Bosnia" has its own test near the end of the chain,
            ' and both choose ba.
            If Me.GetTextBox9().Text = "Bosnia and Herzegovina" Then
                Me.GetPictureBox1().Image = My.Resources.ba
            End If
            If Me.GetTextBox9().Text = "Botswana" Then
                Me.GetPictureBox1().Image = My.Resources.bw
            End If
            If Me.GetTextBox9().Text = "Brazil" Then
                Me.GetPictureBox1().Image = My.Resources.br
            End If
            If Me.GetTextBox9().Text = "British Indian Ocean Territory" Then
                Me.GetPictureBox1().Image = My.Resources.io
            End If
            ' Both spellings, "Brunei Darussalam" here and "Brunei" in the next block, lead to
            ' resource bn, so either form of the name ends with the same image.
            If Me.GetTextBox9().Text = "Brunei Darussalam" Then
                Me.GetPictureBox1().Image = My.Resources.bn
            End If
            If Me.GetTextBox9().Text = "Brunei" Then
                Me.GetPictureBox1().Image = My.Resources.bn
            End If
            If Me.GetTextBox9().Text = "Bulgaria" Then
                Me.GetPictureBox1().Image = My.Resources.bg
            End If
            If Me.GetTextBox9().Text = "Burkina Faso" Then
                Me.GetPictureBox1().Image = My.Resources.bf
            End If
            If Me.GetTextBox9().Text = "Burundi" Then
                Me.GetPictureBox1().Image = My.Resources.bi
            End If
            If Me.GetTextBox9().Text = "Cambodia" Then
                Me.GetPictureBox1().Image = My.Resources.kh
            End If
            If Me.GetTextBox9().Text = "Cameroon" Then
                Me.GetPictureBox1().Image = My.Resources.cm
            End If
            If Me.GetTextBox9().Text = "Canada" Then
                Me.GetPictureBox1().Image = My.Resources.ca
            End If
            If Me.GetTextBox9().Text = "Cape Verde" Then
                Me.GetPictureBox1().Image = My.Resources.cv

            End If
            If Me.GetTextBox9().Text = "Cayman Islands" Then
                Me.GetPictureBox1().Image = My.Resources.ky
            End If
            If Me.GetTextBox9().Text = "Central African Republic" Then
                Me.GetPictureBox1().Image = My.Resources.cf
            End If
            If Me.GetTextBox9().Text = "Chad" Then
                Me.GetPictureBox1().Image = My.Resources.td
            End If
            If Me.GetTextBox9().Text = "Chile" Then
                Me.GetPictureBox1().Image = My.Resources.cl
            End If
            If Me.GetTextBox9().Text = "China" Then
                Me.GetPictureBox1().Image = My.Resources.cn
            End If
            ' These two names are written in capitals. Under the default Option Compare Binary the
            ' = test is case-sensitive, so "Colombia" in mixed case would not match and the image
            ' would stay as it was. Under Option Compare Text it would match.
            If Me.GetTextBox9().Text = "COCOS (KEELING) ISLANDS" Then
                Me.GetPictureBox1().Image = My.Resources.cc
            End If
            If Me.GetTextBox9().Text = "COLOMBIA" Then
                Me.GetPictureBox1().Image = My.Resources.co
            End If
            If Me.GetTextBox9().Text = "Comoros" Then
                Me.GetPictureBox1().Image = My.Resources.km
            End If
            ' Plain "Congo" is tested in two consecutive blocks with the same result. "Republic of
            ' the Congo" further down also gives cg, while "Democratic Republic of the Congo"
            ' gives cd. Tracing "Congo": both consecutive blocks assign cg, and the second
            ' overwrites the first with the same image.
            If Me.GetTextBox9().Text = "Congo" Then
                Me.GetPictureBox1().Image = My.Resources.cg
            End If
            If Me.GetTextBox9().Text = "Congo" Then
                Me.GetPictureBox1().Image = My.Resources.cg
            End If
            If Me.GetTextBox9().Text = "Cook Islands" Then
                Me.GetPictureBox1().Image = My.Resources.ck
            End If
            If Me.GetTextBox9().Text = "Costa Rica" Then
                Me.GetPictureBox1().Image = My.Resources.cr
            End If
            If Me.GetTextBox9().Text = "Croatia" Then
                Me.GetPictureBox1().Image = My.Resources.hr
            End If
            If Me.GetTextBox9().Text = "Cuba" Then
                Me.GetPictureBox1().Image = My.Resources.cu
            End If
            If Me.GetTextBox9().Text = "Cyprus" Then
                Me.GetPictureBox1().Image = My.Resources.cy
            End If
            If Me.GetTextBox9().Text = "Czech Republic" Then
                Me.GetPictureBox1().Image = My.Resources.cz
            End If
            ' A block's position in the chain does not change the outcome unless two blocks match
            ' the same text, since every block is tested on its own. Estonia can sit among the C
            ' names without affecting any result.
            If Me.GetTextBox9().Text = "Estonia" Then
                Me.GetPictureBox1().Image = My.Resources.ee
            End If
            ' The text has to contain the accented character, the apostrophe and the parenthesised
            ' part exactly as written here for this block to assign ci.
            If Me.GetTextBox9().Text = "Côte d'Ivoire (Ivory Coast)" Then
                Me.GetPictureBox1().Image = My.Resources.ci
            End If
            If Me.GetTextBox9().Text = "Denmark" Then
                Me.GetPictureBox1().Image = My.Resources.dk
            End If
            If Me.GetTextBox9().Text = "Democratic Republic of the Congo" Then
                Me.GetPictureBox1().Image = My.Resources.cd
            End If
            If Me.GetTextBox9().Text = "Ecuador" Then
                Me.GetPictureBox1().Image = My.Resources.ec
            End If
            If Me.GetTextBox9().Text = "Egypt" Then
                Me.GetPictureBox1().Image = My.Resources.eg
            End If
            If Me.GetTextBox9().Text = "Equatorial Guinea" Then
                Me.GetPictureBox1().Image = My.Resources.gq
            End If
            If Me.GetTextBox9().Text = "Eritrea" Then
                Me.GetPictureBox1().Image = My.Resources.er
            End If
            If Me.GetTextBox9().Text = "Ethiopia" Then
                Me.GetPictureBox1().Image = My.Resources.et
            End If
            If Me.GetTextBox9().Text = "Faroe Islands" Then
                Me.GetPictureBox1().Image = My.Resources.fo
            End If
            If Me.GetTextBox9().Text = "Falkland Islands" Then
                Me.GetPictureBox1().Image = My.Resources.fk
            End If
            If Me.GetTextBox9().Text = "Federated States of Micronesia" Then
                Me.GetPictureBox1().Image = My.Resources.fm
            End If
            If Me.GetTextBox9().Text = "Fiji" Then
                Me.GetPictureBox1().Image = My.Resources.fj
            End If
            If Me.GetTextBox9().Text = "Finland" Then
                Me.GetPictureBox1().Image = My.Resources.fi
            End If
            If Me.GetTextBox9().Text = "France" Then
                Me.GetPictureBox1().Image = My.Resources.fr
            End If
            If Me.GetTextBox9().Text = "French Guiana" Then
                Me.GetPictureBox1().Image = My.Resources.gf
            End If
            If Me.GetTextBox9().Text = "French Polynesia" Then
                Me.GetPictureBox1().Image = My.Resources.pf
            End If
            ' "FYROM" here and "Macedonia" further down both point at resource mk, so either label
            ' gives the same image.
            If Me.GetTextBox9().Text = "FYROM" Then
                Me.GetPictureBox1().Image = My.Resources.mk
            End If
            If Me.GetTextBox9().Text = "Gabon" Then
                Me.GetPictureBox1().Image = My.Resources.ga
            End If
            If Me.GetTextBox9().Text = "Gambia" Then
                Me.GetPictureBox1().Image = My.Resources.gm
            End If
            If Me.GetTextBox9().Text = "Georgia" Then
                Me.GetPictureBox1().Image = My.Resources.ge
            End If
            If Me.GetTextBox9().Text = "Germany" Then
                Me.GetPictureBox1().Image = My.Resources.de

            End If
            If Me.GetTextBox9().Text = "Ghana" Then
                Me.GetPictureBox1().Image = My.Resources.gh

            End If
            If Me.GetTextBox9().Text = "Gibraltar" Then
                Me.GetPictureBox1().Image = My.Resources.gi
            End If
            If Me.GetTextBox9().Text = "Greece" Then
                Me.GetPictureBox1().Image = My.Resources.gr
            End If
            If Me.GetTextBox9().Text = "Greenland" Then
                Me.GetPictureBox1().Image = My.Resources.gl
            End If
            If Me.GetTextBox9().Text = "Grenada" Then
                Me.GetPictureBox1().Image = My.Resources.gd
            End If
            If Me.GetTextBox9().Text = "Guadeloupe" Then
                Me.GetPictureBox1().Image = My.Resources.gp
            End If
            If Me.GetTextBox9().Text = "Guam" Then
                Me.GetPictureBox1().Image = My.Resources.gu
            End If
            If Me.GetTextBox9().Text = "Guatemala" Then
                Me.GetPictureBox1().Image = My.Resources.gt
            End If
            If Me.GetTextBox9().Text = "Guinea" Then
                Me.GetPictureBox1().Image = My.Resources.gn
            End If
            If Me.GetTextBox9().Text = "Guyana" Then
                Me.GetPictureBox1().Image = My.Resources.gy
            End If
            If Me.GetTextBox9().Text = "Haiti" Then
                Me.GetPictureBox1().Image = My.Resources.ht
            End If

            If Me.GetTextBox9().Text = "Honduras" Then
                Me.GetPictureBox1().Image = My.Resources.hn
            End If
            If Me.GetTextBox9().Text = "Hungary" Then
                Me.GetPictureBox1().Image = My.Resources.hu
            End If

            If Me.GetTextBox9().Text = "Iceland" Then
                Me.GetPictureBox1().Image = My.Resources._is
            End If
            If Me.GetTextBox9().Text = "India" Then
                Me.GetPictureBox1().Image = My.Resources._in
            End If
            If Me.GetTextBox9().Text = "Indonesia" Then
                Me.GetPictureBox1().Image = My.Resources.id

            End If
            If Me.GetTextBox9().Text = "Iran" Then
                Me.GetPictureBox1().Image = My.Resources.ir
            End If
            If Me.GetTextBox9().Text = "Iraq" Then
                Me.GetPictureBox1().Image = My.Resources.iq
            End If
            If Me.GetTextBox9().Text = "Ireland" Then
                Me.GetPictureBox1().Image = My.Resources.ie
            End If
            If Me.GetTextBox9().Text = "Israel" Then
                Me.GetPictureBox1().Image = My.Resources.il
            End If
            If Me.GetTextBox9().Text = "Italy" Then
                Me.GetPictureBox1().Image = My.Resources.it
            End If
            If Me.GetTextBox9().Text = "Jamaica" Then
                Me.GetPictureBox1().Image = My.Resources.jm
            End If
            If Me.GetTextBox9().Text = "Japan" Then
                Me.GetPictureBox1().Image = My.Resources.jp

            End If
            If Me.GetTextBox9().Text = "Jordan" Then
                Me.GetPictureBox1().Image = My.Resources.jo
            End If
            If Me.GetTextBox9().Text = "Kazakhstan" Then
                Me.GetPictureBox1().Image = My.Resources.kz
            End If
            If Me.GetTextBox9().Text = "Kenya" Then
                Me.GetPictureBox1().Image = My.Resources.ke

            End If
            If Me.GetTextBox9().Text = "Kiribati" Then
                Me.GetPictureBox1().Image = My.Resources.ki
            End If
            If Me.GetTextBox9().Text = "Kosovo" Then
                Me.GetPictureBox1().Image = My.Resources.xk
            End If
            If Me.GetTextBox9().Text = "Kuwait" Then
                Me.GetPictureBox1().Image = My.Resources.kw
            End If
            If Me.GetTextBox9().Text = "Kyrgyzstan" Then
                Me.GetPictureBox1().Image = My.Resources.kg
            End If
            If Me.GetTextBox9().Text = "Laos" Then
                Me.GetPictureBox1().Image = My.Resources.la
            End If
            If Me.GetTextBox9().Text = "Latvia" Then
                Me.GetPictureBox1().Image = My.Resources.lv
            End If
            If Me.GetTextBox9().Text = "Lebanon" Then
                Me.GetPictureBox1().Image = My.Resources.lb
            End If
            If Me.GetTextBox9().Text = "Lesotho" Then
                Me.GetPictureBox1().Image = My.Resources.ls
            End If
            If Me.GetTextBox9().Text = "Liberia" Then
                Me.GetPictureBox1().Image = My.Resources.lr
            End If

            If Me.GetTextBox9().Text = "Liechtenstein" Then
                Me.GetPictureBox1().Image = My.Resources.li
            End If
            If Me.GetTextBox9().Text = "Lithuania" Then
                Me.GetPictureBox1().Image = My.Resources.lt
            End If
            If Me.GetTextBox9().Text = "Luxembourg" Then
                Me.GetPictureBox1().Image = My.Resources.lu
            End If
            If Me.GetTextBox9().Text = "Macau" Then
                Me.GetPictureBox1().Image = My.Resources.mo
            End If
            If Me.GetTextBox9().Text = "Macedonia" Then
                Me.GetPictureBox1().Image = My.Resources.mk
            End If
            If Me.GetTextBox9().Text = "Madagascar" Then
                Me.GetPictureBox1().Image = My.Resources.mg
            End If
            If Me.GetTextBox9().Text = "Malawi" Then
                Me.GetPictureBox1().Image = My.Resources.mw
            End If
            If Me.GetTextBox9().Text = "Malaysia" Then
                Me.GetPictureBox1().Image = My.Resources.my
            End If
            If Me.GetTextBox9().Text = "Mali" Then
                Me.GetPictureBox1().Image = My.Resources.ml
            End If
            If Me.GetTextBox9().Text = "Malta" Then
                Me.GetPictureBox1().Image = My.Resources.mt
            End If
            If Me.GetTextBox9().Text = "Marshall Islands" Then
                Me.GetPictureBox1().Image = My.Resources.mh
            End If
            If Me.GetTextBox9().Text = "Martinique" Then
                Me.GetPictureBox1().Image = My.Resources.mq
            End If
            If Me.GetTextBox9().Text = "Mauritania" Then
                Me.GetPictureBox1().Image = My.Resources.mr
            End If
            If Me.GetTextBox9().Text = "Mauritius" Then
                Me.GetPictureBox1().Image = My.Resources.mu
            End If
            If Me.GetTextBox9().Text = "Mayotte" Then
                Me.GetPictureBox1().Image = My.Resources.yt
            End If
            If Me.GetTextBox9().Text = "Mexico" Then
                Me.GetPictureBox1().Image = My.Resources.mx
            End If

            If Me.GetTextBox9().Text = "Moldova" Then
                Me.GetPictureBox1().Image = My.Resources.md
            End If
            If Me.GetTextBox9().Text = "Monaco" Then
                Me.GetPictureBox1().Image = My.Resources.mc
            End If
            If Me.GetTextBox9().Text = "Mongolia" Then
                Me.GetPictureBox1().Image = My.Resources.mn
            End If
            If Me.GetTextBox9().Text = "Montenegro" Then
                Me.GetPictureBox1().Image = My.Resources._me
            End If
            If Me.GetTextBox9().Text = "Morocco" Then
                Me.GetPictureBox1().Image = My.Resources.ma
            End If
            If Me.GetTextBox9().Text = "Mozambique" Then
                Me.GetPictureBox1().Image = My.Resources.mz
            End If
            If Me.GetTextBox9().Text = "Myanmar" Then
                Me.GetPictureBox1().Image = My.Resources.mm
            End If
            If Me.GetTextBox9().Text = "Namibia" Then
                Me.GetPictureBox1().Image = My.Resources.na
            End If
            If Me.GetTextBox9().Text = "Nauru" Then
                Me.GetPictureBox1().Image = My.Resources.nr
            End If
            If Me.GetTextBox9().Text = "Nepal" Then
                Me.GetPictureBox1().Image = My.Resources.np
            End If
            If Me.GetTextBox9().Text = "Netherlands" Then
                Me.GetPictureBox1().Image = My.Resources.nl
            End If
            ' "Netherlands" and "Netherlands Antilles" are separate whole-string tests, so the
            ' longer name never triggers the shorter one's block. Each gets its own resource, nl
            ' or an.
            If Me.GetTextBox9().Text = "Netherlands Antilles" Then
                Me.GetPictureBox1().Image = My.Resources.an
            End If
            If Me.GetTextBox9().Text = "New Caledonia" Then
                Me.GetPictureBox1().Image = My.Resources.nc
            End If
            If Me.GetTextBox9().Text = "New Zealand" Then
                Me.GetPictureBox1().Image = My.Resources.nz
            End If
            If Me.GetTextBox9().Text = "Nicaragua" Then
                Me.GetPictureBox1().Image = My.Resources.ni
            End If
            If Me.GetTextBox9().Text = "Niger" Then
                Me.GetPictureBox1().Image = My.Resources.ne
            End If

            If Me.GetTextBox9().Text = "Nigeria" Then
                Me.GetPictureBox1().Image = My.Resources.ng
            End If
            If Me.GetTextBox9().Text = "Niue" Then
                Me.GetPictureBox1().Image = My.Resources.nu
            End If
            If Me.GetTextBox9().Text = "Norway" Then
                Me.GetPictureBox1().Image = My.Resources.no
            End If
            If Me.GetTextBox9().Text = "Oman" Then
                Me.GetPictureBox1().Image = My.Resources.om
            End If
            If Me.GetTextBox9().Text = "Pakistan" Then
                Me.GetPictureBox1().Image = My.Resources.pk
            End If
            If Me.GetTextBox9().Text = "Palau" Then
                Me.GetPictureBox1().Image = My.Resources.pw
            End If
            If Me.GetTextBox9().Text = "Panama" Then
                Me.GetPictureBox1().Image = My.Resources.pa
            End If
            If Me.GetTextBox9().Text = "Papua New Guinea" Then
                Me.GetPictureBox1().Image = My.Resources.pg
            End If
            If Me.GetTextBox9().Text = "Paraguay" Then
                Me.GetPictureBox1().Image = My.Resources.py
            End If
            If Me.GetTextBox9().Text = "Peru" Then
                Me.GetPictureBox1().Image = My.Resources.pe
            End If
            If Me.GetTextBox9().Text = "Philippines" Then
                Me.GetPictureBox1().Image = My.Resources.ph
            End If
            If Me.GetTextBox9().Text = "Poland" Then
                Me.GetPictureBox1().Image = My.Resources.pl
            End If

            If Me.GetTextBox9().Text = "Portugal" Then
                Me.GetPictureBox1().Image = My.Resources.pt
            End If

            If Me.GetTextBox9().Text = "Puerto Rico" Then
                Me.GetPictureBox1().Image = My.Resources.pr
            End If
            If Me.GetTextBox9().Text = "Qatar" Then
                Me.GetPictureBox1().Image = My.Resources.qa
            End If
            If Me.GetTextBox9().Text = "Republic of the Congo" Then
                Me.GetPictureBox1().Image = My.Resources.cg
            End If

            If Me.GetTextBox9().Text = "Romania" Then
                Me.GetPictureBox1().Image = My.Resources.ro
            End If

            If Me.GetTextBox9().Text = "Russia" Then
                Me.GetPictureBox1().Image = My.Resources.ru
            End If
            If Me.GetTextBox9().Text = "Rwanda" Then
                Me.GetPictureBox1().Image = My.Resources.rw
            End If
            ' The accented é is part of the literal, so a plain "Reunion" without the accent
            ' matches no block and leaves the image unchanged.
            If Me.GetTextBox9().Text = "Réunion" Then
                Me.GetPictureBox1().Image = My.Resources.re
            End If
            If Me.GetTextBox9().Text = "Saint Helena" Then
                Me.GetPictureBox1().Image = My.Resources.sh
            End If
            If Me.GetTextBox9().Text = "Saint Kitts and Nevis" Then
                Me.GetPictureBox1().Image = My.Resources.kn
            End If
            If Me.GetTextBox9().Text = "Saint Lucia" Then
                Me.GetPictureBox1().Image = My.Resources.lc
            End If
            If Me.GetTextBox9().Text = "Saint Pierre and Miquelon" Then
                Me.GetPictureBox1().Image = My.Resources.pm
            End If
            If Me.GetTextBox9().Text = "Saint Vincent and the Grenadines" Then
                Me.GetPictureBox1().Image = My.Resources.vc
            End If

            If Me.GetTextBox9().Text = "Samoa" Then
                Me.GetPictureBox1().Image = My.Resources.ws
            End If

            If Me.GetTextBox9().Text = "San Marino" Then
                Me.GetPictureBox1().Image = My.Resources.sm
            End If
            If Me.GetTextBox9().Text = "Sao Tome and Principe" Then
                Me.GetPictureBox1().Image = My.Resources.st
            End If
            If Me.GetTextBox9().Text = "Saudi Arabia" Then
                Me.GetPictureBox1().Image = My.Resources.sa
            End If
            If Me.GetTextBox9().Text = "Senegal" Then
                Me.GetPictureBox1().Image = My.Resources.sn
            End If

            If Me.GetTextBox9().Text = "Serbia" Then
                Me.GetPictureBox1().Image = My.Resources.rs
            End If

            If Me.GetTextBox9().Text = "Seychelles" Then
                Me.GetPictureBox1().Image = My.Resources.sc
            End If
            If Me.GetTextBox9().Text = "Sierra Leone" Then
                Me.GetPictureBox1().Image = My.Resources.sl
            End If
            If Me.GetTextBox9().Text = "Singapore" Then
                Me.GetPictureBox1().Image = My.Resources.sg
            End If
            If Me.GetTextBox9().Text = "Slovakia" Then
                Me.GetPictureBox1().Image = My.Resources.sk
            End If
            If Me.GetTextBox9().Text = "Slovenia" Then
                Me.GetPictureBox1().Image = My.Resources.si
            End If
            If Me.GetTextBox9().Text = "Solomon Islands" Then
                Me.GetPictureBox1().Image = My.Resources.sb
            End If
            If Me.GetTextBox9().Text = "Somalia" Then
                Me.GetPictureBox1().Image = My.Resources.so
            End If
            If Me.GetTextBox9().Text = "South Africa" Then
                Me.GetPictureBox1().Image = My.Resources.za
            End If
            If Me.GetTextBox9().Text = "South Korea" Then
                Me.GetPictureBox1().Image = My.Resources.kr
            End If

            If Me.GetTextBox9().Text = "Spain" Then
                Me.GetPictureBox1().Image = My.Resources.es
            End If

            If Me.GetTextBox9().Text = "Sri Lanka" Then
                Me.GetPictureBox1().Image = My.Resources.lk
            End If

            If Me.GetTextBox9().Text = "Sudan" Then
                Me.GetPictureBox1().Image = My.Resources.sd
            End If

            If Me.GetTextBox9().Text = "Suriname" Then
                Me.GetPictureBox1().Image = My.Resources.sr
            End If

            If Me.GetTextBox9().Text = "Swaziland" Then
                Me.GetPictureBox1().Image = My.Resources.sz
            End If
            If Me.GetTextBox9().Text = "Sweden" Then
                Me.GetPictureBox1().Image = My.Resources.se
            End If
            If Me.GetTextBox9().Text = "Switzerland" Then
                Me.GetPictureBox1().Image = My.Resources.ch
            End If
            If Me.GetTextBox9().Text = "Syria" Then
                Me.GetPictureBox1().Image = My.Resources.sy
            End If
            If Me.GetTextBox9().Text = "Taiwan" Then
                Me.GetPictureBox1().Image = My.Resources.tw
            End If


            If Me.GetTextBox9().Text = "Tajikistan" Then
                Me.GetPictureBox1().Image = My.Resources.tj
            End If

            If Me.GetTextBox9().Text = "Tanzania" Then
                Me.GetPictureBox1().Image = My.Resources.tz
            End If
            If Me.GetTextBox9().Text = "Thailand" Then
                Me.GetPictureBox1().Image = My.Resources.th
            End If

            If Me.GetTextBox9().Text = "Togo" Then
                Me.GetPictureBox1().Image = My.Resources.tg
            End If

            If Me.GetTextBox9().Text = "Tokelau" Then
                Me.GetPictureBox1().Image = My.Resources.tk
            End If

            If Me.GetTextBox9().Text = "Tonga" Then
                Me.GetPictureBox1().Image = My.Resources._to
            End If
            If Me.GetTextBox9().Text = "Trinidad and Tobago" Then
                Me.GetPictureBox1().Image = My.Resources.tt
            End If
            If Me.GetTextBox9().Text = "Tunisia" Then
                Me.GetPictureBox1().Image = My.Resources.tn
            End If
            If Me.GetTextBox9().Text = "Turkey" Then
                Me.GetPictureBox1().Image = My.Resources.tr
            End If
            If Me.GetTextBox9().Text = "Turkmenistan" Then
                Me.GetPictureBox1().Image = My.Resources.tm
            End If
            If Me.GetTextBox9().Text = "Turks and Caicos Islands" Then
                Me.GetPictureBox1().Image = My.Resources.tc
            End If
            If Me.GetTextBox9().Text = "Tuvalu" Then
                Me.GetPictureBox1().Image = My.Resources.tv
            End If

            If Me.GetTextBox9().Text = "Uganda" Then
                Me.GetPictureBox1().Image = My.Resources.ug
            End If

            If Me.GetTextBox9().Text = "Ukraine" Then
                Me.GetPictureBox1().Image = My.Resources.ua
            End If

            If Me.GetTextBox9().Text = "United Arab Emirates" Then
                Me.GetPictureBox1().Image = My.Resources.ae
            End If


            If Me.GetTextBox9().Text = "United Kingdom" Then
                Me.GetPictureBox1().Image = My.Resources.gb
            End If

            ' "United States" is tested here and again at the very top of the chain. For that text
            ' both blocks assign us, so the later one repeats the same image and the result does
            ' not change.
            If Me.GetTextBox9().Text = "United States" Then
                Me.GetPictureBox1().Image = My.Resources.us
            End If
            If Me.GetTextBox9().Text = "Uruguay" Then
                Me.GetPictureBox1().Image = My.Resources.uy
            End If

            If Me.GetTextBox9().Text = "Uzbekistan" Then
                Me.GetPictureBox1().Image = My.Resources.uz
            End If
            If Me.GetTextBox9().Text = "Vanuatu" Then
                Me.GetPictureBox1().Image = My.Resources.vu
            End If
            If Me.GetTextBox9().Text = "Vatican City" Then
                Me.GetPictureBox1().Image = My.Resources.va
            End If
            If Me.GetTextBox9().Text = "Venezuela" Then
                Me.GetPictureBox1().Image = My.Resources.ve
            End If
            If Me.GetTextBox9().Text = "Vietnam" Then
                Me.GetPictureBox1().Image = My.Resources.vn
            End If
            ' These two literals must match exactly, including the comma, the space and the
            ' periods in "U.S."; a differently punctuated form falls through every test.
            If Me.GetTextBox9().Text = "Virgin Islands, British" Then
                Me.GetPictureBox1().Image = My.Resources.vg
            End If
            If Me.GetTextBox9().Text = "Virgin Islands, U.S." Then
                Me.GetPictureBox1().Image = My.Resources.vi
            End If

            If Me.GetTextBox9().Text = "Yemen" Then
                Me.GetPictureBox1().Image = My.Resources.ye
            End If
            If Me.GetTextBox9().Text = "Zambia" Then
                Me.GetPictureBox1().Image = My.Resources.zm
            End If
            If Me.GetTextBox9().Text = "Zimbabwe" Then
                Me.GetPictureBox1().Image = My.Resources.zw
            End If
            If Me.GetTextBox9().Text = "zimbabweÿzimbabwe" Then
                Me.GetPictureBox1().Image = My.Resources.vn
            End If
            If Me.GetTextBox9().Text = "Wallis and Futuna" Then
                Me.GetPictureBox1().Image = My.Resources.wf
            End If
            ' The literal text "UNKNOWN" selects resource eh. A lookup that leaves that word in
            ' TextBox9 therefore still replaces the image instead of keeping the previous one.
            If Me.GetTextBox9().Text = "UNKNOWN" Then
                Me.GetPictureBox1().Image = My.Resources.eh
            End If
            If Me.GetTextBox9().Text = "Bosnia" Then
                Me.GetPictureBox1().Image = My.Resources.ba
            End If
            ' The text "None" selects zm, the same resource the Zambia block uses above.
            If Me.GetTextBox9().Text = "None" Then
                Me.GetPictureBox1().Image = My.Resources.zm
            End If
            ' Algeria is tested a second time with the same resource dz as near the top, so an
            ' Algeria result ends with dz either way. This block is the last possible assignment
            ' on the success path.
            If Me.GetTextBox9().Text = "Algeria" Then
                Me.GetPictureBox1().Image = My.Resources.dz
            End If


        Catch ex As Exception
            ' Every exception from the Try arrives here, whatever its type. This log line and the
            ' message box therefore appear alike for an unparsable address, an HTTP error status
            ' or a failure inside GeoIP, not only for a timeout.
            My.Forms.Log.LogListBox.Items.Add("Timeout..")
            ' MsgBox is modal, so the text boxes below are reset only after the user dismisses it.
            MsgBox("Could't Connect To Server")
            ' All twelve boxes are overwritten, replacing both values from an earlier lookup and
            ' anything written during this click before the failure. PictureBox1 is not touched
            ' here, so the image from the last successful lookup stays beside the "???" values.
            ' _cachedText keeps its old reply unless this click had already stored the new one
            ' before failing.
            Me.GetTextBox1().Text = "???"
            Me.GetTextBox2().Text = "???"
            Me.GetTextBox3().Text = "???"
            Me.GetTextBox4().Text = "???"
            Me.GetTextBox5().Text = "???"
            Me.GetTextBox6().Text = "???"
            Me.GetTextBox7().Text = "???"
            Me.GetTextBox8().Text = "???"
            ' TextBox9 ends as "???", which matches none of the image tests. Those tests only run
            ' again on the next click, after GeoIP has had a chance to change it.
            Me.GetTextBox9().Text = "???"
            Me.GetTextBox10().Text = "???"
            Me.GetTextBox11().Text = "???"
            Me.GetTextBox12().Text = "???"
        End Try
    End Sub
End Class
