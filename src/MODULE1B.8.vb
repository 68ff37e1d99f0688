' Writes one person's HTML information page to file number 1 for the record index i, reading
' module-level arrays that are indexed by person (names, dates, places, notes, family links) and
' by family (members in f, child counts in ch, marriage data). Sections come in a fixed order: a
' named anchor and heading, vital facts, adoptive parents and siblings, notes, birth siblings,
' each partner with marriage details and children, a three-generation ancestor chart, and
' navigation links. Other people's names are written by namelink or namelink2 between Print calls,
' so they land inside the current output line. File 1 must be open for output before the call.
' Relatives' dates that begin with Chr(0) are blanked in the shared arrays as a side effect.
Option Strict Off
Option Explicit On

Partial Module MODULE1B
	Public Sub htmlpage(ByRef i As Short)

        ' With this handler a failing statement is skipped and the next one runs, so a page can be
        ' finished with a line or section partly written instead of stopping the export.
        On Error Resume Next
        ' Each Integer local in this routine, like this one, is set to 1 just before use, so every
        ' Print and PrintLine writes to file number 1.
        Dim w As Integer
        w = 1
        Dim g, k As Short
        Dim a, b, d, e As Short


        ' PrintLine ends the output with a line break; Print does not, so consecutive Print calls
        ' build one line and the next PrintLine finishes it.
        PrintLine(w, "<BODY BGCOLOR=#ffffcc>")

        Dim x As Integer
        x = 1
        PrintLine(x, "<P>")

        Dim y As Integer
        y = 1
        ' The anchor is assembled over several calls. For i = 12 the output is <A NAME="i12" on
        ' one line and ><!-- --></A><!-- --> on the next, giving the page the target "i12".
        Print(y, "<A NAME=")

        Dim z As Integer
        z = 1
        Print(z, """")

        Dim aa As Integer
        aa = 1
        Print(aa, "i")

        Dim ab As Integer
        ab = 1
        ' Str puts a leading space before a positive number (Str(12) is " 12"), so Trim is needed
        ' to keep the anchor name free of spaces.
        Print(ab, Trim(Str(i)))

        Dim ac As Integer
        ac = 1
        PrintLine(ac, """")

        Dim ad As Integer
        ad = 1
        PrintLine(ad, "><!-- --></A><!-- -->")

        Dim ae As Integer
        ae = 1
        Print(ae, "<FONT FACE=""Albertus Medium (W1)""><BIG><BIG><I><B>" & "Information Page for " & System.Net.WebUtility.HtmlEncode(Trim(forenm(i))) & " " & System.Net.WebUtility.HtmlEncode(Trim(surnm(i))) & "</B></I></BIG></BIG></FONT>")

        ' Only the "web2" task adds a link beside the heading; for i = 12 it targets "#d12".
        If task = "web2" Then
            Dim af As Integer
            af = 1
            Print(af, "&nbsp; &nbsp; <A HREF=")

            Dim ag As Integer
            ag = 1
            Print(ag, """")

            Dim ah As Integer
            ah = 1
            Print(ah, "#d" & Trim(Str(i)))

            Dim ai As Integer
            ai = 1
            PrintLine(ai, """")

            Dim aj As Integer
            aj = 1
            Print(aj, ">")

            Dim ak As Integer
            ak = 1
            PrintLine(ak, "find on tree")

            Dim al As Integer
            al = 1
            Print(al, "</A>")

        End If

        ' PrintLine with only a file number writes a bare line break, which closes the heading
        ' line.
        PrintLine(1)
        ' Len rather than Trim is tested here, so an alias made only of spaces still produces an
        ' "Also known as" line.
        If Len(alias1(i)) > 0 Then
            Dim am As Integer
            am = 1
            PrintLine(am, "<P>")

            Dim an As Integer
            an = 1
            PrintLine(an, "Also known as " & System.Net.WebUtility.HtmlEncode(alias1(i)))

        End If

        Dim ao As Integer
        ao = 1
        PrintLine(ao, "<P>")

        Dim ap As Integer
        ap = 1
        PrintLine(ap, "Gender: " & System.Net.WebUtility.HtmlEncode(zsex(i)))


        If Trim(occu(i)) <> "" Then
            Dim aq As Integer
            aq = 1
            ' Occupation follows gender in the same paragraph, separated by a run of non-breaking
            ' spaces.
            PrintLine(aq, " &nbsp; &nbsp; &nbsp; &nbsp; &nbsp; Occupation: " & System.Net.WebUtility.HtmlEncode(occu(i)))

        End If

        Dim ar As Integer
        ar = 1
        PrintLine(ar, "<P>")

        ' g is 1 only when the birth date is neither blank after trimming nor exactly twenty
        ' Chr(0) characters; either of those counts as no date. The Born line is then written if
        ' there is a date or a birthplace.
        If Trim(birthd(i)) = "" Or birthd(i) = New String(Chr(0), 20) Then g = 0 Else g = 1
        If g = 1 Or Trim(fbplac(i)) <> "" Then
            Dim at As Integer
            at = 1
            Print(at, "Born: ")

            If Trim(birthd(i)) <> "" Then
                Dim au As Integer
                au = 1
                Print(au, System.Net.WebUtility.HtmlEncode(Trim(birthd(i))))

            End If
            If Trim(fbplac(i)) <> "" Then
                Dim av As Integer
                av = 1
                Print(av, "&nbsp;at " & System.Net.WebUtility.HtmlEncode(Trim(fbplac(i))))

            End If
            ' The birth data source is written only inside the Born block, so a source with no
            ' date and no place does not appear.
            If Trim(fbsour(i)) <> "" Then
                Dim aw As Integer
                aw = 1
                PrintLine(aw, " &nbsp; &nbsp; Data Source " & System.Net.WebUtility.HtmlEncode(Trim(fbsour(i))))


            End If
        End If

        ' k applies the same test to the death date as g does to the birth date, and a death place
        ' alone is enough to write the Died line.
        If Trim(deathd(i)) = "" Or deathd(i) = New String(Chr(0), 20) Then k = 0 Else k = 1
        If k = 1 Or Trim(fdplac(i)) <> "" Then
            Dim ax As Integer
            ax = 1
            ' The <BR> puts Died on its own line after any Born text.
            PrintLine(ax, "<BR>")

            Dim ay As Integer
            ay = 1
            Print(ay, "Died: ")

            If Trim(deathd(i)) <> "" Then
                Dim az As Integer
                az = 1
                Print(az, System.Net.WebUtility.HtmlEncode(Trim(deathd(i))))

            End If

            If Trim(fdplac(i)) <> "" Then
                Dim ba As Integer
                ba = 1
                Print(ba, "&nbsp;at " & System.Net.WebUtility.HtmlEncode(Trim(fdplac(i))))

            End If

            If Trim(fdsour(i)) <> "" Then
                Dim bb As Integer
                bb = 1
                PrintLine(bb, " &nbsp; &nbsp; Data Source " & System.Net.WebUtility.HtmlEncode(Trim(fdsour(i))))


            End If
        End If
        If Trim(fburp(i)) <> "" Then
            Dim bc As Integer
            bc = 1
            PrintLine(bc, "<BR>")

            Dim bd As Integer
            bd = 1
            PrintLine(bd, "Buried at " & System.Net.WebUtility.HtmlEncode(Trim(fburp(i))))

        End If
        Dim be As Integer
        be = 1
        PrintLine(be, "<P>")

        Dim o As Short
        ' A positive fama(i) is the index of the family that adopted the person; f(1, family) and
        ' f(2, family) are its two parents, each written as a name link.
        If fama(i) > 0 Then

            Dim bf As Integer
            bf = 1
            Print(bf, "Adopted by ")

            o = f(1, fama(i))

            Call namelink(o)


            Dim bg As Integer
            bg = 1
            Print(bg, " and ")

            o = f(2, fama(i))

            Call namelink(o)

            ' The person is one of the ch children of the adoptive family, so siblings exist only
            ' when the count is above 1. Children sit in f from slot 3 onward, so child e is f(2 +
            ' e, family), and the test on the next line skips the person by index.
            If ch(fama(i)) > 1 Then
                Dim bh As Integer
                bh = 1
                PrintLine(bh, "<BR>")

                Dim bi As Integer
                bi = 1
                PrintLine(bi, "Siblings (via adoption):")

                For e = 1 To ch(fama(i))
                    If f(2 + e, fama(i)) <> i Then
                        ' A sibling's date whose first character is Chr(0) is replaced with "" in
                        ' the shared array itself, so later pages also see it as empty. The date
                        ' range below then prints as, for example, " 1850-" when there is no death
                        ' date.
                        If Left(birthd(f(2 + e, fama(i))), 1) = Chr(0) Then birthd(f(2 + e, fama(i))) = ""
                        If Left(deathd(f(2 + e, fama(i))), 1) = Chr(0) Then deathd(f(2 + e, fama(i))) = ""
                        Dim bj As Integer
                        bj = 1
                        PrintLine(bj, " <BR>")

                        o = f(2 + e, fama(i))

                        Call namelink(o)

                        If Len(alias1(f(2 + e, fama(i)))) > 0 Then
                            Dim bk As Integer
                            bk = 1
                            Print(bk, " also known as (" & System.Net.WebUtility.HtmlEncode(alias1(f(2 + e, fama(i)))) & ")")
                        End If

                        Dim bl As Integer
                        bl = 1
                        PrintLine(bl, " " & System.Net.WebUtility.HtmlEncode(RTrim(birthd(f(2 + e, fama(i))))) & "-" & System.Net.WebUtility.HtmlEncode(RTrim(deathd(f(2 + e, fama(i))))))

                    End If
                Next
            End If
        End If
        ' When options(77) is 0, both notes fields are written; otherwise only notes1 is.
        If options(77) = 0 Then
            If Trim(notes1(i)) <> "" Or Trim(notes2(i)) <> "" Then
                Dim bm As Integer
                bm = 1
                PrintLine(bm, "<P>")

                Dim bn As Integer
                bn = 1
                Print(bn, "Notes - ")
                If Trim(notes1(i)) <> "" Then
                    Dim bo As Integer
                    bo = 1
                    Print(bo, System.Net.WebUtility.HtmlEncode(notes1(i)) & " ")

                End If
                If Trim(notes2(i)) <> "" Then
                    Dim bp As Integer
                    bp = 1
                    PrintLine(bp, "<BR>")

                    ' The loop runs to the length after RTrim, so trailing spaces are not turned
                    ' into "&nbsp;" lines.
                    For b = 1 To Len(RTrim(notes2(i)))

                        ' A carriage return in notes2 becomes a line break in the file plus a
                        ' <BR>. Each space becomes its own "&nbsp; " line so runs of spaces
                        ' survive in the browser. Every other character is encoded one at a time.
                        If Mid(notes2(i), b, 1) = vbCr Then
                            PrintLine(1)

                            Dim bs As Integer
                            bs = 1
                            PrintLine(bs, "<BR>")

                        ElseIf Mid(notes2(i), b, 1) = " " Then
                            Dim bt As Integer
                            bt = 1
                            PrintLine(bt, "&nbsp; ")

                        Else
                            Dim bu As Integer
                            bu = 1
                            Print(bu, System.Net.WebUtility.HtmlEncode(Mid(notes2(i), b, 1)))

                        End If
                    Next b
                End If
            End If
        Else
            If Trim(notes1(i)) <> "" Then
                Dim bv As Integer
                bv = 1
                PrintLine(bv, "<P>")

                Dim bw As Integer
                bw = 1
                Print(bw, "Notes - ")

                If Trim(notes1(i)) <> "" Then
                    Dim bx As Integer
                    bx = 1
                    Print(bx, System.Net.WebUtility.HtmlEncode(notes1(i)) & " ")

                End If
            End If
        End If
        Dim by As Integer
        by = 1
        PrintLine(by, "<P>")

        ' Siblings by birth come from famc(i), the family where the person is a child, with the
        ' same ch > 1 rule and self-skip as the adoptive list.
        If ch(famc(i)) > 1 Then

            Dim bz As Integer
            bz = 1
            PrintLine(bz, "Siblings:")

            For e = 1 To ch(famc(i))
                If f(2 + e, famc(i)) <> i Then
                    If Left(birthd(f(2 + e, famc(i))), 1) = Chr(0) Then birthd(f(2 + e, famc(i))) = ""
                    If Left(deathd(f(2 + e, famc(i))), 1) = Chr(0) Then deathd(f(2 + e, famc(i))) = ""
                    Dim ca As Integer
                    ca = 1
                    PrintLine(ca, " <BR>")

                    o = f(2 + e, famc(i))

                    Call namelink(o)

                    ' A sibling whose adoptive family equals this birth family was adopted into it
                    ' and is marked " (a) ".
                    If fama(f(2 + e, famc(i))) = famc(i) Then
                        Dim cb As Integer
                        cb = 1
                        Print(cb, " (a) ")
                    End If
                    If Len(alias1(f(2 + e, famc(i)))) > 0 Then
                        Dim cc As Integer
                        cc = 1
                        Print(cc, " also known as (" & System.Net.WebUtility.HtmlEncode(alias1(f(2 + e, famc(i)))) & ")")
                    End If

                    Dim cd As Integer
                    cd = 1
                    PrintLine(cd, " " & System.Net.WebUtility.HtmlEncode(RTrim(birthd(f(2 + e, famc(i))))) & "-" & System.Net.WebUtility.HtmlEncode(RTrim(deathd(f(2 + e, famc(i))))))

                End If
            Next
        End If
        ' zsp(i) is the number of partner families; fams(j, i) gives the family index e for
        ' partner j, counting from 1.
        If zsp(i) > 0 Then

            Dim ce As Integer
            ce = 1
            PrintLine(ce, "<P>")

            Dim cf As Integer
            cf = 1
            Print(cf, "Partners & Children:")

            ' j is declared outside this routine, so the loop counter is not local to this call.
            For j = 1 To zsp(i)
                e = fams(j, i)
                Dim cg As Integer
                cg = 1
                PrintLine(cg, "<BR>")

                Dim cha As Integer
                cha = 1
                Print(cha, "Partner " & j & " - ")

                ' Both partners' null-led dates are blanked before either is printed, whichever of
                ' the two turns out to be the partner.
                If Left(birthd(f(2, e)), 1) = Chr(0) Then birthd(f(2, e)) = ""
                If Left(deathd(f(2, e)), 1) = Chr(0) Then deathd(f(2, e)) = ""
                If Left(birthd(f(1, e)), 1) = Chr(0) Then birthd(f(1, e)) = ""
                If Left(deathd(f(1, e)), 1) = Chr(0) Then deathd(f(1, e)) = ""
                ' d picks the partner's slot. If the person's gender is "M" (either case, because
                ' of UCase), the partner is f(2, e); any other value, blank included, gives f(1,
                ' e).
                If UCase(zsex(i)) = "M" Then d = 2 Else d = 1
                Dim ci As Integer
                ci = 1
                Print(ci, " ")

                o = f(d, e)

                Call namelink(o)

                If Len(alias1(f(d, e))) > 0 Then
                    Dim cj As Integer
                    cj = 1
                    Print(cj, "  (" & System.Net.WebUtility.HtmlEncode(alias1(f(d, e))) & ")")
                End If

                Dim ck As Integer
                ck = 1

                PrintLine(ck, " " & System.Net.WebUtility.HtmlEncode(RTrim(birthd(f(d, e)))) & "-" & System.Net.WebUtility.HtmlEncode(RTrim(deathd(f(d, e)))))
                ' f(0, e) = 1 marks the partnership as a marriage; only then are "married" and its
                ' date, place and source written.
                If f(0, e) = 1 Then
                    Dim cl As Integer
                    cl = 1
                    PrintLine(cl, "<BR>")

                    Dim cm As Integer
                    cm = 1
                    Print(cm, "married")

                    If Trim(fmarrd(e)) <> "" Then
                        Dim cn As Integer
                        cn = 1
                        Print(cn, " on " & System.Net.WebUtility.HtmlEncode(Trim(fmarrd(e))))

                    End If
                    If Trim(fmplac(e)) <> "" Then
                        Dim co As Integer
                        co = 1
                        Print(co, " at " & System.Net.WebUtility.HtmlEncode(Trim(fmplac(e))))

                    End If
                    If Trim(fmsour(e)) <> "" Then
                        Dim cp As Integer
                        cp = 1
                        Print(cp, "&nbsp; &nbsp; Data source " & System.Net.WebUtility.HtmlEncode(Trim(fmsour(e))))

                    End If
                End If
                If Trim(fmnotes(e)) <> "" Then
                    Dim cq As Integer
                    cq = 1
                    PrintLine(cq, "<BR>")

                    Dim cr As Integer
                    cr = 1
                    Print(cr, "Notes - " & System.Net.WebUtility.HtmlEncode(Trim(fmnotes(e))))

                End If
                ' divyn(e) = 1 marks a divorce, and the divorce line is written even when the
                ' divorce date is empty.
                If divyn(e) = 1 Then
                    Dim cs As Integer
                    cs = 1
                    PrintLine(cs, "<BR>")

                    Dim ct As Integer
                    ct = 1
                    PrintLine(ct, "Marriage ended in divorce " & System.Net.WebUtility.HtmlEncode(Trim(fdivd(e))))

                    If Trim(fdivs(e)) <> "" Then
                        Dim cu As Integer
                        cu = 1
                        Print(cu, "&nbsp; &nbsp; Data source " & System.Net.WebUtility.HtmlEncode(Trim(fdivs(e))))

                    End If
                End If
                ' Partner notes follow the same options(77) rule as the person's notes, but notes2
                ' is written here as one trimmed, encoded block rather than character by
                ' character.
                If options(77) = 0 Then
                    If Trim(notes1(f(d, e))) <> "" Or Trim(notes2(f(d, e))) <> "" Then
                        Dim cv As Integer
                        cv = 1
                        PrintLine(cv, "<BR>")

                        Dim cw As Integer
                        cw = 1
                        Print(cw, "Notes - ")

                        If Trim(notes1(f(d, e))) <> "" Then
                            Dim cx As Integer
                            cx = 1
                            PrintLine(cx, System.Net.WebUtility.HtmlEncode(notes1(f(d, e))))

                            Dim cy As Integer
                            cy = 1
                            PrintLine(cy, "<BR>")

                        End If
                        If Trim(notes2(f(d, e))) <> "" Then
                            Dim cz As Integer
                            cz = 1
                            Print(cz, System.Net.WebUtility.HtmlEncode(Trim(notes2(f(d, e)))))

                        End If
                    End If
                Else
                    If Trim(notes1(f(d, e))) <> "" Then
                        Dim da As Integer
                        da = 1
                        PrintLine(da, "<BR>")

                        Dim db As Integer
                        db = 1
                        Print(db, "Notes - ")

                        If Trim(notes1(f(d, e))) <> "" Then
                            Dim dc As Integer
                            dc = 1
                            PrintLine(dc, System.Net.WebUtility.HtmlEncode(notes1(f(d, e))))

                            Dim dd As Integer
                            dd = 1
                            PrintLine(dd, "<P>")

                        End If
                    End If
                End If
                ' Each child of family e is numbered from 1 in output order. The child is marked "
                ' (a) " when its adoptive family is this same family.
                If ch(e) > 0 Then
                    For a = 1 To ch(e)
                        Dim de As Integer
                        de = 1
                        PrintLine(de, "<BR>")

                        Dim df As Integer
                        df = 1
                        Print(df, "&nbsp; &nbsp; &nbsp; child " & a & "- ")

                        If Left(birthd(f(2 + a, e)), 1) = Chr(0) Then birthd(f(2 + a, e)) = ""
                        If Left(deathd(f(2 + a, e)), 1) = Chr(0) Then deathd(f(2 + a, e)) = ""
                        Dim dg As Integer
                        dg = 1
                        Print(dg, "&nbsp;")

                        o = f(2 + a, e)

                        Call namelink(o)

                        If fama(f(2 + a, e)) = e Then
                            Dim dh As Integer
                            dh = 1
                            Print(dh, " (a) ")
                        End If

                        Dim di As Integer
                        di = 1
                        PrintLine(di, "&nbsp;" & System.Net.WebUtility.HtmlEncode(RTrim(birthd(f(2 + a, e)))) & "-" & System.Net.WebUtility.HtmlEncode(RTrim(deathd(f(2 + a, e)))))

                    Next a
                End If


            Next j
        End If
        Dim dj As Integer
        dj = 1
        PrintLine(dj, "<P>")

        Dim dk As Integer
        dk = 1
        PrintLine(dk, "Ancestors:")

        Dim dl As Integer
        dl = 1
        PrintLine(dl, "<BR>")

        Dim dm As Integer
        dm = 1

        ' The chart is drawn with &nbsp; runs and "|" characters, so the spacing in these strings
        ' sets its alignment. The grandparent lines are indented further than the parent lines.
        Print(dm, "&nbsp; &nbsp; &nbsp; &nbsp; &nbsp; &nbsp; &nbsp; &nbsp; &nbsp; &nbsp; &nbsp;&nbsp; | &nbsp; &nbsp;Paternal Grandfather - ")

        Dim dn As Short
        ' The ancestor chart is a sideways tree read top to bottom: paternal grandfather, father,
        ' paternal grandmother, the person, maternal grandfather, mother, maternal grandmother.
        ' f(1, ...) is the father and f(2, ...) the mother of a family, so this line is the father
        ' of the father.
        dn = f(1, famc(f(1, famc(i))))

        Call namelink2(dn)

        Dim do_ As Integer
        do_ = 1

        ' Ancestor dates use Trim on both sides instead of the RTrim used in the sibling and
        ' partner lists.
        PrintLine(do_, " " & System.Net.WebUtility.HtmlEncode(Trim(birthd(f(1, famc(f(1, famc(i))))))) & "-" & System.Net.WebUtility.HtmlEncode(Trim(deathd(f(1, famc(f(1, famc(i))))))))

        Dim dp As Integer
        dp = 1
        PrintLine(dp, "<BR>")

        Dim dq As Integer
        dq = 1
        ' The single "|" indent places the parent lines left of the grandparent lines, which carry
        ' a second "|".
        Print(dq, "&nbsp; &nbsp; &nbsp; &nbsp;| &nbsp;Father - ")

        dn = f(1, famc(i))

        Call namelink2(dn)

        Dim dr As Integer
        dr = 1

        PrintLine(dr, " " & System.Net.WebUtility.HtmlEncode(Trim(birthd(f(1, famc(i))))) & "-" & System.Net.WebUtility.HtmlEncode(Trim(deathd(f(1, famc(i))))))

        Dim ds As Integer
        ds = 1
        PrintLine(ds, "<BR>")

        Dim dt As Integer
        dt = 1

        Print(dt, "&nbsp; &nbsp; &nbsp; &nbsp;| &nbsp; &nbsp; &nbsp; &nbsp; &nbsp; &nbsp; &nbsp;&nbsp; | &nbsp; &nbsp;Paternal Grandmother - ")

        ' This is the mother of the person's father, taken from the father's birth family.
        dn = f(2, famc(f(1, famc(i))))

        Call namelink2(dn)

        Dim du As Integer
        du = 1

        PrintLine(du, " " & System.Net.WebUtility.HtmlEncode(Trim(birthd(f(2, famc(f(1, famc(i))))))) & "-" & System.Net.WebUtility.HtmlEncode(Trim(deathd(f(2, famc(f(1, famc(i))))))))

        Dim dv As Integer
        dv = 1
        PrintLine(dv, "<BR>")

        Dim dw As Integer
        dw = 1
        ' This bare "|" line joins the father's branch to the person's line below.
        Print(dw, "&nbsp; &nbsp; &nbsp; &nbsp;|")

        Dim dx As Integer
        dx = 1
        PrintLine(dx, "<BR>")

        Dim dy As Integer
        dy = 1
        ' The person's own name sits in the middle of the chart with no indent and no link.
        PrintLine(dy, System.Net.WebUtility.HtmlEncode(foresur(i)))

        Dim dz As Integer
        dz = 1
        PrintLine(dz, "<BR>")

        Dim ea As Integer
        ea = 1
        Print(ea, "&nbsp; &nbsp; &nbsp; &nbsp;|")

        Dim eb As Integer
        eb = 1
        PrintLine(eb, "<BR>")

        Dim ec As Integer
        ec = 1
        Print(ec, "&nbsp; &nbsp; &nbsp; &nbsp;| &nbsp; &nbsp; &nbsp; &nbsp; &nbsp; &nbsp; &nbsp;&nbsp; | &nbsp; &nbsp;Maternal Grandfather - ")

        ' This is the father of the mother, taken from her birth family, just as the paternal
        ' grandparents come from the father's.
        dn = f(1, famc(f(2, famc(i))))

        Call namelink2(dn)

        Dim ed As Integer
        ed = 1

        PrintLine(ed, " " & System.Net.WebUtility.HtmlEncode(Trim(birthd(f(1, famc(f(2, famc(i))))))) & "-" & System.Net.WebUtility.HtmlEncode(Trim(deathd(f(1, famc(f(2, famc(i))))))))

        Dim ee As Integer
        ee = 1
        PrintLine(ee, "<BR>")

        Dim ef As Integer
        ef = 1
        Print(ef, "&nbsp; &nbsp; &nbsp; &nbsp;| &nbsp;Mother - ")

        dn = f(2, famc(i))

        Call namelink2(dn)

        Dim eg As Integer
        eg = 1

        PrintLine(eg, " " & System.Net.WebUtility.HtmlEncode(Trim(birthd(f(2, famc(i))))) & "-" & System.Net.WebUtility.HtmlEncode(Trim(deathd(f(2, famc(i))))))

        Dim eh As Integer
        eh = 1
        PrintLine(eh, "<BR>")

        Dim ei As Integer
        ei = 1

        Print(ei, "&nbsp; &nbsp; &nbsp; &nbsp; &nbsp; &nbsp; &nbsp; &nbsp; &nbsp; &nbsp; &nbsp; &nbsp;| &nbsp; &nbsp;Maternal Grandmother - ")

        ' This is the mother of the mother, the last line of the chart.
        dn = f(2, famc(f(2, famc(i))))

        Call namelink2(dn)

        Dim ej As Integer
        ej = 1

        PrintLine(ej, " " & System.Net.WebUtility.HtmlEncode(Trim(birthd(f(2, famc(f(2, famc(i))))))) & "-" & System.Net.WebUtility.HtmlEncode(Trim(deathd(f(2, famc(f(2, famc(i))))))))

        Dim ek As Integer
        ek = 1
        PrintLine(ek, "<P>")

        ' Navigation links are written only for the "web" and "web2" tasks; the anchors they point
        ' to (topsurname, topname, welcome and the surname) are targets elsewhere in the same
        ' output.
        If task = "web" Or task = "web2" Then
            Dim el As Integer
            el = 1

            Print(el, "<A HREF=""#topsurname"">return to top of surname index</A> &nbsp; &nbsp; <A HREF=""#topname"">return to top of names list</A>")

            Dim em As Integer
            em = 1

            ' The surname link is split over three calls. For the surname Smith it writes <A
            ' HREF="#Smith" then, on the next line, >return to Smith in names list</A>.
            Print(em, "&nbsp; &nbsp; <A HREF=""#" & System.Net.WebUtility.HtmlEncode(Trim(surnm(i))))

            Dim en As Integer
            en = 1
            PrintLine(en, """")

            Dim eo As Integer
            eo = 1
            PrintLine(eo, ">return to " & System.Net.WebUtility.HtmlEncode(Trim(surnm(i))) & " in names list</A> ")


            If task = "web" Or task = "web2" Then
                Dim ep As Integer
                ep = 1
                ' The Welcome link ends the page's output for these tasks.
                PrintLine(ep, "&nbsp; &nbsp; <A HREF=""#welcome"">return to Welcome</A>")

            End If
        End If
    End Sub
End Module
