Partial Module Calc
    ''' <summary>
    ''' Loads one project from AppPath\参数文件\&lt;openFileName&gt;\ into module arrays. It first
    ''' strips blank lines from nine of the files, then reads traverse points, chainage breaks,
    ''' 其他参数, the horizontal alignment, vertical curves, superelevation, widening, and fill and cut
    ''' slopes. The order matters. Breaks must be read before any file whose chainages are
    ''' converted. 其他参数 must be read before the alignment and slope files, because hortype, tftj and
    ''' wftj choose how those files are laid out. Every file is optional, and a missing file leaves
    ''' its arrays as they were.
    ''' </summary>
    Public Sub getData()
        ' i, j and k are declared once for the whole method, so every section below shares them.
        ' Each loop sets its own start value before use. j is both the removed-line counter in the
        ' cleanup passes and the break index in every conversion loop. k is only the slot cursor
        ' in the intersection-point passes.
        Dim i, j, k As Integer

        ' Errors in this pass are dropped without a message, and the reads below still run.
        Try
            ' First of nine blank-line passes: breaks, horizontal, vertical, superelevation,
            ' widening, then the four slope files. 导线点参数 and 其他参数 get no pass. Their parses below
            ' trim only trailing blank lines, so an interior blank line in either of them reaches
            ' the field split.
            If System.IO.File.Exists(AppPath + "参数文件\" + openFileName + "\断链参数.txt") Then
                ' FileStream(path, FileMode.Open) asks for read and write access with read-only
                ' sharing. A file marked read-only, or one held open for writing by another
                ' process, makes this constructor throw. Here the throw is swallowed; in the parse
                ' sections it raises that section's message.
                Dim aFileStream As New System.IO.FileStream(AppPath + "参数文件\" + openFileName + "\断链参数.txt", System.IO.FileMode.Open)
                ' Encoding.Default decodes with the machine's ANSI code page.
                Dim aStreamReader As New System.IO.StreamReader(aFileStream, System.Text.Encoding.Default)
                ' temp holds the whole file split into lines. It is only used to find which line
                ' indexes are blank. The file itself is changed through the delTxt calls, not
                ' through this array.
                Dim temp() As String
                ' j must start at zero for each file, because it is the number of lines already
                ' taken out of this file. A count left over from another file would shift every
                ' index passed to delTxt.
                j = 0
                ' Lines are split on CRLF only, so a file with bare LF endings comes back as one
                ' line.
                temp = Split(aStreamReader.ReadToEnd(), vbCrLf)
                ' Both streams are closed before any delTxt call, so this method no longer holds
                ' the file when delTxt gets its path. If ReadToEnd throws, control jumps to the
                ' empty Catch, and the reads below still run.
                aStreamReader.Close()
                aFileStream.Close()
                If UBound(temp) < 0 Then

                Else
                    ' j counts the lines already removed, so i - j is where blank line i sits in
                    ' the shortened file. Blanks at 2 and 5 are removed as 2 and then 4. A
                    ' trailing CRLF yields a final empty element, which counts as blank too.
                    For i = 0 To UBound(temp)
                        ' Only a truly empty string counts as blank, so a line of spaces or a lone
                        ' comma is kept and reaches the parse. An empty file splits into one empty
                        ' element, so it gets a single delTxt call at index 0.
                        If temp(i) = "" Then
                            ' The index passed is the blank line's position in the file as it
                            ' stands after the earlier removals. It is not the position in temp.
                            Call delTxt(AppPath + "参数文件\" + openFileName + "\断链参数.txt", i - j)
                            j = j + 1
                        End If
                    Next
                End If
            End If
        Catch ex As Exception
        End Try


        Try
            ' Same cleanup for the horizontal alignment file. Both parse layouts further down
            ' index lines directly and split each one on commas. An interior blank line left in
            ' would split into a single empty field, and reading field 1 or 2 would throw into the
            ' 平曲线 error message.
            If System.IO.File.Exists(AppPath + "参数文件\" + openFileName + "\平曲线参数.txt") Then
                Dim aFileStream As New System.IO.FileStream(AppPath + "参数文件\" + openFileName + "\平曲线参数.txt", System.IO.FileMode.Open)
                Dim aStreamReader As New System.IO.StreamReader(aFileStream, System.Text.Encoding.Default)
                Dim temp() As String
                j = 0
                ' Same CRLF split as the first pass. Each section reads its file afresh, so
                ' nothing from the break file's array carries over.
                temp = Split(aStreamReader.ReadToEnd(), vbCrLf)
                aStreamReader.Close()
                aFileStream.Close()
                If UBound(temp) < 0 Then

                Else
                    ' Same index compensation as the first pass, with j restarted for this file.
                    For i = 0 To UBound(temp)
                        If temp(i) = "" Then
                            Call delTxt(AppPath + "参数文件\" + openFileName + "\平曲线参数.txt", i - j)
                            j = j + 1
                        End If

                    Next

                End If
            End If
        Catch ex As Exception
        End Try


        Try
            ' Same cleanup for the vertical curve file. Its parse reads field 2 of every middle
            ' line, so a blank middle line would throw there.
            If System.IO.File.Exists(AppPath + "参数文件\" + openFileName + "\竖曲线参数.txt") Then
                Dim aFileStream As New System.IO.FileStream(AppPath + "参数文件\" + openFileName + "\竖曲线参数.txt", System.IO.FileMode.Open)
                Dim aStreamReader As New System.IO.StreamReader(aFileStream, System.Text.Encoding.Default)
                Dim temp() As String
                j = 0
                ' The whole file is read into memory before any line is tested. Its size therefore
                ' only affects memory, not how the indexes are worked out.
                temp = Split(aStreamReader.ReadToEnd(), vbCrLf)
                aStreamReader.Close()

                aFileStream.Close()
                If UBound(temp) < 0 Then

                Else
                    ' Each blank line found here costs one delTxt call. A file with many blank
                    ' lines is therefore handled one line at a time rather than in one rewrite.
                    For i = 0 To UBound(temp)
                        If temp(i) = "" Then
                            Call delTxt(AppPath + "参数文件\" + openFileName + "\竖曲线参数.txt", i - j)
                            j = j + 1
                        End If
                    Next

                End If
            End If

        Catch ex As Exception
        End Try


        Try
            ' Same cleanup for the superelevation file. Its parse reads fields 0 to 5 of every
            ' line up to the last non-blank one, so an interior blank line would stop the read
            ' there.
            If System.IO.File.Exists(AppPath + "参数文件\" + openFileName + "\超高参数.txt") Then
                Dim aFileStream As New System.IO.FileStream(AppPath + "参数文件\" + openFileName + "\超高参数.txt", System.IO.FileMode.Open)
                Dim aStreamReader As New System.IO.StreamReader(aFileStream, System.Text.Encoding.Default)
                Dim temp() As String
                j = 0
                temp = Split(aStreamReader.ReadToEnd(), vbCrLf)
                aStreamReader.Close()
                aFileStream.Close()
                If UBound(temp) < 0 Then

                Else
                    ' Same loop as above. Trailing blanks are also handled here, although the
                    ' parse would skip them on its own.
                    For i = 0 To UBound(temp)
                        If temp(i) = "" Then
                            Call delTxt(AppPath + "参数文件\" + openFileName + "\超高参数.txt", i - j)
                            j = j + 1
                        End If
                    Next
                End If
            End If
        Catch ex As Exception

        End Try

        Try
            ' Same cleanup for the widening file. Its parse reads up to field 11 of every line.
            If System.IO.File.Exists(AppPath + "参数文件\" + openFileName + "\超高宽度参数.txt") Then
                Dim aFileStream As New System.IO.FileStream(AppPath + "参数文件\" + openFileName + "\超高宽度参数.txt", System.IO.FileMode.Open)
                Dim aStreamReader As New System.IO.StreamReader(aFileStream, System.Text.Encoding.Default)
                Dim temp() As String
                j = 0
                temp = Split(aStreamReader.ReadToEnd(), vbCrLf)
                aStreamReader.Close()
                aFileStream.Close()
                If UBound(temp) < 0 Then

                Else
                    ' Same compensation rule: the blank at temp index i is passed as i - j.
                    For i = 0 To UBound(temp)
                        If temp(i) = "" Then
                            Call delTxt(AppPath + "参数文件\" + openFileName + "\超高宽度参数.txt", i - j)
                            j = j + 1
                        End If
                    Next
                End If
            End If
        Catch ex As Exception

        End Try

        Try
            ' Same cleanup for the left fill file. Its lines are read for 15 fields each.
            If System.IO.File.Exists(AppPath + "参数文件\" + openFileName + "\左幅填方参数.txt") Then
                Dim aFileStream As New System.IO.FileStream(AppPath + "参数文件\" + openFileName + "\左幅填方参数.txt", System.IO.FileMode.Open)
                Dim aStreamReader As New System.IO.StreamReader(aFileStream, System.Text.Encoding.Default)
                Dim temp() As String
                j = 0
                temp = Split(aStreamReader.ReadToEnd(), vbCrLf)
                aStreamReader.Close()
                aFileStream.Close()
                If UBound(temp) < 0 Then

                Else
                    ' Same loop. j restarts at zero in this section, so counts from the widening
                    ' pass do not leak in.
                    For i = 0 To UBound(temp)
                        If temp(i) = "" Then
                            Call delTxt(AppPath + "参数文件\" + openFileName + "\左幅填方参数.txt", i - j)
                            j = j + 1
                        End If
                    Next
                End If
            End If
        Catch ex As Exception

        End Try


        Try
            ' Same cleanup for the right fill file.
            If System.IO.File.Exists(AppPath + "参数文件\" + openFileName + "\右幅填方参数.txt") Then
                Dim aFileStream As New System.IO.FileStream(AppPath + "参数文件\" + openFileName + "\右幅填方参数.txt", System.IO.FileMode.Open)
                Dim aStreamReader As New System.IO.StreamReader(aFileStream, System.Text.Encoding.Default)
                Dim temp() As String
                j = 0
                temp = Split(aStreamReader.ReadToEnd(), vbCrLf)
                aStreamReader.Close()
                aFileStream.Close()
                If UBound(temp) < 0 Then

                Else
                    ' Same index compensation as the other passes.
                    For i = 0 To UBound(temp)
                        If temp(i) = "" Then
                            Call delTxt(AppPath + "参数文件\" + openFileName + "\右幅填方参数.txt", i - j)
                            j = j + 1
                        End If
                    Next
                End If
            End If
        Catch ex As Exception

        End Try


        Try
            ' Same cleanup for the left cut file. Its lines are read for 30 fields each.
            If System.IO.File.Exists(AppPath + "参数文件\" + openFileName + "\左幅挖方参数.txt") Then
                Dim aFileStream As New System.IO.FileStream(AppPath + "参数文件\" + openFileName + "\左幅挖方参数.txt", System.IO.FileMode.Open)
                Dim aStreamReader As New System.IO.StreamReader(aFileStream, System.Text.Encoding.Default)
                Dim temp() As String
                j = 0
                temp = Split(aStreamReader.ReadToEnd(), vbCrLf)
                aStreamReader.Close()
                aFileStream.Close()
                If UBound(temp) < 0 Then

                Else
                    ' Same loop.
                    For i = 0 To UBound(temp)
                        If temp(i) = "" Then
                            Call delTxt(AppPath + "参数文件\" + openFileName + "\左幅挖方参数.txt", i - j)
                            j = j + 1
                        End If
                    Next
                End If
            End If
        Catch ex As Exception

        End Try


        Try
            ' Last cleanup pass, for the right cut file. No parsing has happened yet. Every read
            ' below sees the files as they are after these passes.
            If System.IO.File.Exists(AppPath + "参数文件\" + openFileName + "\右幅挖方参数.txt") Then
                Dim aFileStream As New System.IO.FileStream(AppPath + "参数文件\" + openFileName + "\右幅挖方参数.txt", System.IO.FileMode.Open)
                Dim aStreamReader As New System.IO.StreamReader(aFileStream, System.Text.Encoding.Default)
                Dim temp() As String
                j = 0
                temp = Split(aStreamReader.ReadToEnd(), vbCrLf)
                aStreamReader.Close()
                aFileStream.Close()
                If UBound(temp) < 0 Then

                Else
                    ' Same index compensation.
                    For i = 0 To UBound(temp)
                        If temp(i) = "" Then
                            Call delTxt(AppPath + "参数文件\" + openFileName + "\右幅挖方参数.txt", i - j)
                            j = j + 1
                        End If
                    Next
                End If
            End If
        Catch ex As Exception

        End Try


        Try
            ' Traverse points are read first. Nothing else in this method uses them, so their
            ' place in the order does not affect the other sections.
            If System.IO.File.Exists(AppPath + "参数文件\" + openFileName + "\导线点参数.txt") Then
                Dim aFileStream As New System.IO.FileStream(AppPath + "参数文件\" + openFileName + "\导线点参数.txt", System.IO.FileMode.Open)
                Dim aStreamReader As New System.IO.StreamReader(aFileStream, System.Text.Encoding.Default)
                Dim temp() As String
                Dim n As Integer
                ' The trailing-blank trim below relies on Split always returning at least one
                ' element, so temp(UBound) can be read even for an empty file.
                temp = Split(aStreamReader.ReadToEnd(), vbCrLf)
                aStreamReader.Close()
                aFileStream.Close()

                ' Trims trailing blank lines. n ends at the last non-blank line, or -1 when every
                ' line is blank. The exit test follows the decrement, so temp(-1) is never read.
                n = UBound(temp)
                ' For an empty file the single empty element makes n drop to -1 on the first pass,
                ' and the loop exits before reading temp(-1).
                Do Until temp(n) <> ""
                    n = n - 1
                    If n < 0 Then Exit Do
                Loop
                ' dxdi is the last index, not the count, and is -1 when the file holds no data.
                dxdi = n
                If n >= 0 Then
                    ' ReDim without Preserve replaces all three arrays. Points from a previously
                    ' loaded project are dropped whenever this file has at least one data line.
                    ReDim dxdName(n), dxdX(n), dxdY(n)
                    Dim arr() As String
                    For i = 0 To n
                        ' Each line is name, x, y. A line with fewer fields throws, and the
                        ' message follows with the arrays only partly filled.
                        arr = Split(temp(i), Delimiter:=",")
                        dxdName(i) = arr(0)
                        ' CDbl parses with the current culture, and an empty or non-numeric field
                        ' throws InvalidCastException into the message below.
                        dxdX(i) = CDbl(arr(1))
                        dxdY(i) = CDbl(arr(2))
                    Next
                End If
            End If
        Catch ex As Exception
            ' The message is shown once per failing file. The method then goes on to the break
            ' file.
            MsgBox("读取导线点参数错误！", Title:="错误")
        End Try


        Try
            ' The break file is parsed after its blank-line pass, so interior blank lines have
            ' already been removed when this read runs.
            If System.IO.File.Exists(AppPath + "参数文件\" + openFileName + "\断链参数.txt") Then
                Dim aFileStream As New System.IO.FileStream(AppPath + "参数文件\" + openFileName + "\断链参数.txt", System.IO.FileMode.Open)
                Dim aStreamReader As New System.IO.StreamReader(aFileStream, System.Text.Encoding.Default)
                Dim temp() As String
                Dim n As Integer
                temp = Split(aStreamReader.ReadToEnd(), vbCrLf)
                aStreamReader.Close()
                aFileStream.Close()
                ' Same trailing trim as the traverse file. n is the last data line's index, so the
                ' break count is n + 1.
                n = UBound(temp)
                Do Until temp(n) <> ""
                    n = n - 1
                    If n < 0 Then Exit Do
                Loop
                If n >= 0 Then
                    ' ddd changes only when data lines exist.
                    ddd = n
                    ' All three break arrays are replaced together, so they always have the same
                    ' length. ddd is their last index.
                    ReDim dlq(n), dlz(n), dlc(n)
                    Dim arr() As String
                    For i = 0 To n
                        ' Each break line needs two fields, the chainage before the break and the
                        ' chainage after it. Further fields are ignored.
                        arr = Split(temp(i), Delimiter:=",")
                        ' CDbl throws on a non-numeric field. The arrays are then partly filled,
                        ' while ddd already holds the full last index. The shift loop below still
                        ' runs over all of them.
                        dlq(i) = CDbl(arr(0))
                        dlz(i) = CDbl(arr(1))
                        ' dlc is |after| - |before|. It is positive when chainage jumps forward
                        ' (1200→1250 gives 50) and negative when it steps back (2000→1980 gives
                        ' -20). Because magnitudes are taken, a sign on either chainage does not
                        ' change dlc.
                        dlc(i) = Math.Abs(dlz(i)) - Math.Abs(dlq(i))
                        ' Once any line is parsed, bDl gates every chainage conversion below, and
                        ' nothing here clears it.
                        bDl = True
                    Next

                End If
            End If
        Catch ex As Exception
            ' After a failed parse the method keeps going. bDl may already be True from the lines
            ' parsed before the failure.
            MsgBox("读取断链参数错误！", Title:="错误")
        End Try
        ' Puts every break on the continuous scale. Break i loses the lengths of all earlier
        ' breaks, dlc(0) to dlc(i-1), from both of its ends. Example: with breaks 1200→1250 (dlc
        ' 50) and 2000→1980 (dlc -20), the second becomes 1950→1930 and the first is unchanged.
        ' The conversions below subtract breaks in order, so a value tested against break j has
        ' already been shifted by the earlier breaks; this step puts break j on that same scale.
        ' It runs even when no break file was read, and then ddd keeps whatever value it held
        ' before.
        For i = 1 To ddd
            ' j runs from i down to 1, which sums dlc(0) to dlc(i-1); the direction does not
            ' change the result. dlc itself is not recomputed, and both ends of a break move by
            ' the same amount.
            For j = i To 1 Step -1
                ' dlq and dlz are shifted in place, so this loop must run only once per load. A
                ' second pass would shift every break again.
                dlq(i) = dlq(i) - dlc(j - 1)
                dlz(i) = dlz(i) - dlc(j - 1)
            Next
        Next

        ' hortype starts empty, so a missing or unreadable 其他参数 file selects the element-point
        ' layout further down.
        Dim hortype As String = ""
        Try
            If System.IO.File.Exists(AppPath + "参数文件\" + openFileName + "\其他参数.txt") Then
                Dim aFileStream As New System.IO.FileStream(AppPath + "参数文件\" + openFileName + "\其他参数.txt", System.IO.FileMode.Open)
                Dim aStreamReader As New System.IO.StreamReader(aFileStream, System.Text.Encoding.Default)
                Dim temp() As String
                temp = Split(aStreamReader.ReadToEnd(), vbCrLf)
                aStreamReader.Close()
                aFileStream.Close()
                ' UBound > 0 needs at least two lines, that is, one line break.
                If UBound(temp) > 0 Then
                    ' The first line is compared as-is, so surrounding spaces make it differ from
                    ' 交点法.
                    hortype = temp(0)
                End If
            End If
        Catch ex As Exception
            ' If this read fails, hortype keeps its empty value and the alignment is parsed as
            ' element points.
            MsgBox("读取其他参数中平曲线类型参数错误！", Title:="错误")
        End Try

        Try
            ' By this point the break table is already shifted, and hortype is set. The
            ' element-point branch below converts its chainages with that table.
            If System.IO.File.Exists(AppPath + "参数文件\" + openFileName + "\平曲线参数.txt") Then
                Dim aFileStream As New System.IO.FileStream(AppPath + "参数文件\" + openFileName + "\平曲线参数.txt", System.IO.FileMode.Open)
                Dim aStreamReader As New System.IO.StreamReader(aFileStream, System.Text.Encoding.Default)
                Dim temp() As String
                Dim lastLine As Integer
                temp = Split(aStreamReader.ReadToEnd(), vbCrLf)
                aStreamReader.Close()
                aFileStream.Close()
                lastLine = UBound(temp)
                ' lastLine ends at the last non-blank line. For the intersection layout that line
                ' is the end point, so a trailing blank line does not change which line is treated
                ' as the end.
                Do Until temp(lastLine) <> ""
                    lastLine = lastLine - 1
                    If lastLine < 0 Then Exit Do
                Loop
                If lastLine >= 0 Then
                    ' Only the text 交点法 on the first line of 其他参数 selects the intersection-point
                    ' method. Anything else, including a missing file or a single-line file, reads
                    ' this file as element points.
                    If hortype = "交点法" Then
                        Dim m As Integer

                        m = lastLine
                        ' Element points are stored four per intersection point after the start
                        ' record. For IP i, slots 4(i-1)+1 to 4(i-1)+4 hold its spiral start,
                        ' spiral-to-arc, arc-to-spiral and spiral end. The slot (m-1)*4+1 is the
                        ' end record. Example: two IPs (m = 3) use slots 0 to 9, with the start in
                        ' 0, IP 1 in 1–4, IP 2 in 5–8 and the end in 9.
                        ReDim slc(((m - 1) * 4 + 1)), sx(((m - 1) * 4 + 1)), sy(((m - 1) * 4 + 1)), sr(((m - 1) * 4 + 1)), sh(((m - 1) * 4 + 1)), sn(((m - 1) * 4 + 1)), jdx(m), jdy(m), jdlo(m), jdlt(m), jdto(m), jdtt(m), jdr(m), jdl(m), jdlc(m)

                        Dim arr() As String
                        ' The start line gives chainage, x and y in fields 0 to 2. It is also
                        ' stored as IP 0, so the leg and azimuth formulas can treat the start like
                        ' any other IP.
                        arr = Split(temp(0), Delimiter:=",")
                        slc(0) = CDbl(arr(0))
                        sx(0) = CDbl(arr(1))
                        sy(0) = CDbl(arr(2))
                        ' The start record begins a straight, so both of its radii are 0.
                        sr(0) = 0
                        sh(0) = 0
                        jdlc(0) = slc(0)
                        jdx(0) = sx(0)
                        jdy(0) = sy(0)
                        ' The end line carries only x and y, in fields 0 and 1, unlike the start
                        ' line, which has its chainage first. Its chainage is worked out below,
                        ' not read.
                        arr = Split(temp(lastLine), Delimiter:=",")
                        jdx(m) = CDbl(arr(0))
                        jdy(m) = CDbl(arr(1))
                        ' IP lines need six fields. Field 0 is not read. Fields 1 and 2 give the
                        ' IP coordinates, 3 and 4 the incoming and outgoing spiral lengths, and 5
                        ' the radius.
                        For i = 1 To lastLine - 1
                            arr = Split(temp(i), Delimiter:=",")
                            jdx(i) = CDbl(arr(1))
                            jdy(i) = CDbl(arr(2))
                            jdlo(i) = CDbl(arr(3))
                            jdlt(i) = CDbl(arr(4))
                            ' A zero spiral length becomes 1e-6 so that jszb, which divides by
                            ' the element length, stays finite. The curve then has spirals 1e-6
                            ' long.
                            If jdlo(i) = 0 Then jdlo(i) = 0.000001
                            If jdlt(i) = 0 Then jdlt(i) = 0.000001
                            ' The radius is kept as written. The deflection test below negates it
                            ' for one turning direction, so its final sign depends on both the
                            ' file and the turn.
                            jdr(i) = CDbl(arr(5))
                        Next
                        Dim tanL1, tanL2, tanT1, tanT2, alfa As Double
                        ' sn(0) is the azimuth from the start point to IP 1 in d.mmss form to six
                        ' places. It is the direction the first straight leaves in.
                        sn(0) = clacJD_xs(jdx(1) - sx(0), jdy(1) - sy(0))
                        ' The deflection is the outgoing azimuth minus the incoming azimuth in
                        ' degrees, wrapped into [-180, 180]. Example: incoming 350 and outgoing 20
                        ' give -330, which wraps to 30. A negative deflection flips the sign of
                        ' the radius. That sign later decides which way 1/jdr curves in jszb,
                        ' while alfa itself is kept as a magnitude.
                        alfa = DEG(clacJD_xs(jdx(2) - jdx(1), jdy(2) - jdy(1))) - DEG(clacJD_xs(jdx(1) - jdx(0), jdy(1) - jdy(0)))
                        If alfa > 180 Then alfa = alfa - 360
                        If alfa < -180 Then alfa = alfa + 360
                        ' This radius sign is the one the four element passes below pass to jszb
                        ' as 1/jdr.
                        If alfa < 0 Or alfa > 180 Then jdr(1) = -jdr(1)
                        alfa = Math.Abs(alfa)

                        ' For a deflection over 90 degrees the longer series are used for the
                        ' shift and the tangent offset; otherwise two terms each are used.
                        If alfa > 90 Then
                            ' The long series carries further terms for both spiral lengths. Its
                            ' divisors, such as 1548288000 / 10, are evaluated in Double
                            ' arithmetic before the multiplication by the power of R.
                            tanL1 = jdlo(1) * jdlo(1) / (24 * Math.Abs(jdr(1))) - Math.Pow(jdlo(1), 4) / (2688 * Math.Pow(Math.Abs(jdr(1)), 3)) + Math.Pow(jdlo(1), 6) / (506880 * Math.Pow(Math.Abs(jdr(1)), 5)) - Math.Pow(jdlo(1), 8) / (1548288000 / 10 * Math.Pow(Math.Abs(jdr(1)), 7)) + Math.Pow(jdlo(1), 10) / (706019328000 / 10 * Math.Pow(Math.Abs(jdr(1)), 9)) - Math.Pow(jdlo(1), 12) / (1880240947000 * Math.Pow(Math.Abs(jdr(1)), 11))
                            ' tanT1 applies the same series to the outgoing spiral length jdlt,
                            ' against the same radius.
                            tanT1 = jdlt(1) * jdlt(1) / (24 * Math.Abs(jdr(1))) - Math.Pow(jdlt(1), 4) / (2688 * Math.Pow(Math.Abs(jdr(1)), 3)) + Math.Pow(jdlt(1), 6) / (506880 * Math.Pow(Math.Abs(jdr(1)), 5)) - Math.Pow(jdlt(1), 8) / (1548288000 / 10 * Math.Pow(Math.Abs(jdr(1)), 7)) + Math.Pow(jdlt(1), 10) / (706019328000 / 10 * Math.Pow(Math.Abs(jdr(1)), 9)) - Math.Pow(jdlt(1), 12) / (1880240947000 * Math.Pow(Math.Abs(jdr(1)), 11))
                        Else
                            ' Shift of the arc caused by each spiral: Ls²/(24R) - Ls⁴/(2688R³).
                            ' Example: Ls 100 and R 500 give 0.8333 - 0.0003 = 0.8330.
                            tanL1 = jdlo(1) * jdlo(1) / (24 * Math.Abs(jdr(1))) - Math.Pow(jdlo(1), 4) / (2688 * Math.Pow(Math.Abs(jdr(1)), 3))
                            tanT1 = jdlt(1) * jdlt(1) / (24 * Math.Abs(jdr(1))) - Math.Pow(jdlt(1), 4) / (2688 * Math.Pow(Math.Abs(jdr(1)), 3))
                        End If
                        If alfa > 90 Then
                            ' The long tangent-offset series for the incoming spiral. A radius of
                            ' 0 in the file makes every term divide by zero, in this branch and
                            ' the short one.
                            tanL2 = jdlo(1) / 2 - Math.Pow(jdlo(1), 3) / (240 * Math.Abs(jdr(1)) * Math.Abs(jdr(1))) + Math.Pow(jdlo(1), 5) / (34560 * Math.Pow(Math.Abs(jdr(1)), 4)) - Math.Pow(jdlo(1), 7) / (8386560 * Math.Pow(Math.Abs(jdr(1)), 6)) + Math.Pow(jdlo(1), 9) / (315850752000 / 100 * Math.Pow(Math.Abs(jdr(1)), 8)) - Math.Pow(jdlo(1), 11) / (1716741734000 * Math.Pow(Math.Abs(jdr(1)), 10))
                            ' The same series for the outgoing spiral, giving tanT2.
                            tanT2 = jdlt(1) / 2 - Math.Pow(jdlt(1), 3) / (240 * Math.Abs(jdr(1)) * Math.Abs(jdr(1))) + Math.Pow(jdlt(1), 5) / (34560 * Math.Pow(Math.Abs(jdr(1)), 4)) - Math.Pow(jdlt(1), 7) / (8386560 * Math.Pow(Math.Abs(jdr(1)), 6)) + Math.Pow(jdlt(1), 9) / (315850752000 / 100 * Math.Pow(Math.Abs(jdr(1)), 8)) - Math.Pow(jdlt(1), 11) / (1716741734000 * Math.Pow(Math.Abs(jdr(1)), 10))
                        Else
                            ' Tangent offset of each spiral: Ls/2 - Ls³/(240R²). Example: Ls 100
                            ' and R 500 give 50 - 0.0167 = 49.9833.
                            tanL2 = jdlo(1) / 2 - Math.Pow(jdlo(1), 3) / (240 * Math.Abs(jdr(1)) * Math.Abs(jdr(1)))
                            ' tanT2 is the outgoing spiral's tangent offset by the same two-term
                            ' rule as tanL2.
                            tanT2 = jdlt(1) / 2 - Math.Pow(jdlt(1), 3) / (240 * Math.Abs(jdr(1)) * Math.Abs(jdr(1)))
                        End If
                        ' Tangent lengths for unequal spirals. jdto runs from the spiral start to
                        ' the IP and jdtt from the IP to the spiral end; each uses the other
                        ' spiral's shift. With equal spirals both reduce to (R + p)·tan(α/2) + q.
                        ' Example: R 500, p 0.833, q 49.983 and α 30 give 500.833 × 0.26795 +
                        ' 49.983 ≈ 184.18. A deflection of 0 puts sin 0 in the denominator.
                        jdto(1) = (Math.Abs(jdr(1)) + tanT1 - (Math.Abs(jdr(1)) + tanL1) * Math.Cos(alfa * Math.PI / 180)) / Math.Sin(alfa * Math.PI / 180) + tanL2
                        ' jdtt swaps the roles of the two shifts and adds the outgoing offset.
                        ' Unequal spirals therefore give unequal tangent lengths on the two sides
                        ' of the IP.
                        jdtt(1) = (Math.Abs(jdr(1)) + tanL1 - (Math.Abs(jdr(1)) + tanT1) * Math.Cos(alfa * Math.PI / 180)) / Math.Sin(alfa * Math.PI / 180) + tanT2
                        ' Curve length is the arc over the whole deflection plus half of each
                        ' spiral. Example: 30 degrees, R 500 and both spirals 100 give 261.80 +
                        ' 100 = 361.80.
                        jdl(1) = (Math.PI / 180) * alfa * Math.Abs(jdr(1)) + (jdlo(1) + jdlt(1)) / 2
                        ' IP 1's chainage is the start chainage plus the straight distance to it,
                        ' since no curve lies before it.
                        jdlc(1) = jdlc(0) + clacJL(jdx(1) - jdx(0), jdy(1) - jdy(0))
                        ' IPs 2 to m-1 repeat IP 1's steps. jdlc(i) reads jdto, jdl and jdtt of IP
                        ' i-1, so the loop must run in increasing i. With one IP the loop is
                        ' empty. With no IP, jdx(2) lies past the arrays and the read ends in the
                        ' error message.
                        For i = 2 To m - 1
                            ' The deflection at IP i uses the legs i-1 to i and i to i+1, and i+1
                            ' can be the end point m. Each azimuth goes through DMS_xs and back
                            ' through DEG, so alfa carries the six-place rounding of the d.mmss
                            ' form.
                            alfa = DEG(clacJD_xs(jdx(i + 1) - jdx(i), jdy(i + 1) - jdy(i))) - DEG(clacJD_xs(jdx(i) - jdx(i - 1), jdy(i) - jdy(i - 1)))
                            If alfa > 180 Then alfa = alfa - 360
                            If alfa < -180 Then alfa = alfa + 360
                            ' Each IP's radius sign is set from its own deflection. A change in
                            ' turning direction between IPs shows up as a change in the sign of
                            ' jdr.
                            If alfa < 0 Or alfa > 180 Then jdr(i) = -jdr(i)
                            alfa = Math.Abs(alfa)
                            ' The choice between the long and short series is made per IP from its
                            ' own deflection. Neighbouring curves can use different series.
                            If alfa > 90 Then
                                tanL1 = jdlo(i) * jdlo(i) / (24 * Math.Abs(jdr(i))) - Math.Pow(jdlo(i), 4) / (2688 * Math.Pow(Math.Abs(jdr(i)), 3)) + Math.Pow(jdlo(i), 6) / (506880 * Math.Pow(Math.Abs(jdr(i)), 5)) - Math.Pow(jdlo(i), 8) / (1548288000 / 10 * Math.Pow(Math.Abs(jdr(i)), 7)) + Math.Pow(jdlo(i), 10) / (706019328000 / 10 * Math.Pow(Math.Abs(jdr(i)), 9)) - Math.Pow(jdlo(i), 12) / (1880240947000 * Math.Pow(Math.Abs(jdr(i)), 11))
                                tanT1 = jdlt(i) * jdlt(i) / (24 * Math.Abs(jdr(i))) - Math.Pow(jdlt(i), 4) / (2688 * Math.Pow(Math.Abs(jdr(i)), 3)) + Math.Pow(jdlt(i), 6) / (506880 * Math.Pow(Math.Abs(jdr(i)), 5)) - Math.Pow(jdlt(i), 8) / (1548288000 / 10 * Math.Pow(Math.Abs(jdr(i)), 7)) + Math.Pow(jdlt(i), 10) / (706019328000 / 10 * Math.Pow(Math.Abs(jdr(i)), 9)) - Math.Pow(jdlt(i), 12) / (1880240947000 * Math.Pow(Math.Abs(jdr(i)), 11))
                            Else
                                tanL1 = jdlo(i) * jdlo(i) / (24 * Math.Abs(jdr(i))) - Math.Pow(jdlo(i), 4) / (2688 * Math.Pow(Math.Abs(jdr(i)), 3))
                                tanT1 = jdlt(i) * jdlt(i) / (24 * Math.Abs(jdr(i))) - Math.Pow(jdlt(i), 4) / (2688 * Math.Pow(Math.Abs(jdr(i)), 3))
                            End If
                            If alfa > 90 Then
                                tanL2 = jdlo(i) / 2 - Math.Pow(jdlo(i), 3) / (240 * Math.Abs(jdr(i)) * Math.Abs(jdr(i))) + Math.Pow(jdlo(i), 5) / (34560 * Math.Pow(Math.Abs(jdr(i)), 4)) - Math.Pow(jdlo(i), 7) / (8386560 * Math.Pow(Math.Abs(jdr(i)), 6)) + Math.Pow(jdlo(i), 9) / (315850752000 / 100 * Math.Pow(Math.Abs(jdr(i)), 8)) - Math.Pow(jdlo(i), 11) / (1716741734000 * Math.Pow(Math.Abs(jdr(i)), 10))
                                tanT2 = jdlt(i) / 2 - Math.Pow(jdlt(i), 3) / (240 * Math.Abs(jdr(i)) * Math.Abs(jdr(i))) + Math.Pow(jdlt(i), 5) / (34560 * Math.Pow(Math.Abs(jdr(i)), 4)) - Math.Pow(jdlt(i), 7) / (8386560 * Math.Pow(Math.Abs(jdr(i)), 6)) + Math.Pow(jdlt(i), 9) / (315850752000 / 100 * Math.Pow(Math.Abs(jdr(i)), 8)) - Math.Pow(jdlt(i), 11) / (1716741734000 * Math.Pow(Math.Abs(jdr(i)), 10))
                            Else
                                tanL2 = jdlo(i) / 2 - Math.Pow(jdlo(i), 3) / (240 * Math.Abs(jdr(i)) * Math.Abs(jdr(i)))
                                tanT2 = jdlt(i) / 2 - Math.Pow(jdlt(i), 3) / (240 * Math.Abs(jdr(i)) * Math.Abs(jdr(i)))
                            End If
                            ' Same unequal-spiral tangent formulas as IP 1, with this IP's shifts
                            ' and offsets.
                            jdto(i) = (Math.Abs(jdr(i)) + tanT1 - (Math.Abs(jdr(i)) + tanL1) * Math.Cos(alfa * Math.PI / 180)) / Math.Sin(alfa * Math.PI / 180) + tanL2
                            jdtt(i) = (Math.Abs(jdr(i)) + tanL1 - (Math.Abs(jdr(i)) + tanT1) * Math.Cos(alfa * Math.PI / 180)) / Math.Sin(alfa * Math.PI / 180) + tanT2
                            ' Same curve-length rule as IP 1.
                            jdl(i) = (Math.PI / 180) * alfa * Math.Abs(jdr(i)) + (jdlo(i) + jdlt(i)) / 2
                            ' The chainage of IP i is measured along the built route. It goes back
                            ' from IP i-1 to that IP's spiral start, along its curve, then along
                            ' the straight from its spiral end to IP i, which is the leg length
                            ' less jdtt(i-1). Example: jdlc 1000, jdto = jdtt = 184.18, jdl 361.80
                            ' and a leg of 800 give 1000 - 184.18 + 361.80 + 800 - 184.18 =
                            ' 1793.44.
                            jdlc(i) = jdlc(i - 1) - jdto(i - 1) + jdl(i - 1) + (clacJL(jdx(i) - jdx(i - 1), jdy(i) - jdy(i - 1)) - jdtt(i - 1))
                        Next
                        ' The same rule gives the chainage of the end point.
                        jdlc(m) = jdlc(m - 1) - jdto(m - 1) + jdl(m - 1) + (clacJL(jdx(m) - jdx(m - 1), jdy(m) - jdy(m - 1)) - jdtt(m - 1))

                        ' First pass: the spiral start of each IP. k = i*4+1 moves to the next
                        ' IP's slot, so each of the four passes fills one slot per IP.
                        k = 1
                        ' Each pass walks all IPs and fills one slot per IP. The order of the
                        ' passes matters, and so does the use of jdlc, jdto and jdl computed
                        ' above.
                        For i = 1 To m - 1
                            ' The spiral-start chainage is the IP chainage less the incoming
                            ' tangent length. With jdlc 1793.44 and jdto 184.18 that is 1609.26.
                            slc(k) = jdlc(i) - jdto(i)
                            ' The incoming leg's azimuth is stored unchanged, because the element
                            ' before the spiral start is a straight along that leg.
                            sn(k) = clacJD_xs(jdx(i) - jdx(i - 1), jdy(i) - jdy(i - 1))
                            ' Adding 180 to the incoming azimuth points back along the leg, jdto
                            ' short of the IP.
                            sx(k) = Math.Cos((DEG(sn(k)) + 180) * Math.PI / 180) * jdto(i) + jdx(i)
                            sy(k) = Math.Sin((DEG(sn(k)) + 180) * Math.PI / 180) * jdto(i) + jdy(i)
                            ' sr and sh hold the radius at the start and end of the element that
                            ' begins at this point, with 0 meaning straight. Spiral in is 0→R, arc
                            ' is R→R, spiral out is R→0, and after the spiral end comes a
                            ' straight, 0→0.
                            sr(k) = 0
                            sh(k) = jdr(i)
                            ' k jumps to the same slot of the next IP: 1, 5, 9 and so on. The
                            ' value left after the loop is not used, since the next pass resets k.
                            k = i * 4 + 1
                        Next


                        ' Second pass: the spiral-to-arc point of each IP, in slots 2, 6, 10 and
                        ' so on. Each one is built from that IP's spiral-start slot.
                        k = 2
                        For i = 1 To m - 1
                            ' Spiral-to-arc chainage is the spiral start plus the incoming spiral
                            ' length.
                            slc(k) = slc(k - 1) + jdlo(i)
                            ' jszb gets the element length, the start and end curvature, and the
                            ' start azimuth and coordinates. Its results are read back from the
                            ' module-level x, y and n right after each call. Each pass reads slot
                            ' k-1, which the previous pass wrote, so the four passes must run in
                            ' this order.
                            jszb(jdlo(i), 0, 1 / jdr(i), sn(k - 1), sx(k - 1), sy(k - 1), jdlo(i))
                            ' n comes back from jszb and is packed to d.mmss with six decimals,
                            ' the same form sn uses everywhere else.
                            sn(k) = DMS_xs(n)
                            sr(k) = jdr(i)
                            sh(k) = jdr(i)
                            ' sx and sy take the module-level x and y left by the jszb call just
                            ' above. Any other call to jszb in between would change them.
                            sx(k) = x
                            sy(k) = y
                            k = i * 4 + 2
                        Next

                        ' Third pass: the arc-to-spiral point of each IP, in slots 3, 7, 11 and so
                        ' on. It is built from the spiral-to-arc slot of the same IP.
                        k = 3
                        For i = 1 To m - 1
                            ' Arc-to-spiral chainage is the spiral start (slot k-2) plus the curve
                            ' length less the outgoing spiral. The arc given to jszb is the curve
                            ' length less both spirals.
                            slc(k) = slc(k - 2) + (jdl(i) - jdlt(i))
                            ' The arc keeps the curvature 1/jdr at both ends, so its start and end
                            ' curvature are equal. The arc length can come out near zero when the
                            ' spirals nearly fill the curve.
                            jszb(jdl(i) - jdlt(i) - jdlo(i), 1 / jdr(i), 1 / jdr(i), sn(k - 1), sx(k - 1), sy(k - 1), jdl(i) - jdlt(i) - jdlo(i))
                            sn(k) = DMS_xs(n)
                            sr(k) = jdr(i)
                            sh(k) = 0
                            sx(k) = x
                            sy(k) = y
                            k = i * 4 + 3
                        Next

                        ' Fourth pass: the spiral-end point of each IP, in slots 4, 8, 12 and so
                        ' on. It is built from the arc-to-spiral slot.
                        k = 4
                        For i = 1 To m - 1
                            ' Spiral-end chainage is the spiral start plus the whole curve length.
                            slc(k) = jdlc(i) - jdto(i) + jdl(i)
                            ' The outgoing spiral goes from curvature 1/jdr to 0 over jdlt. Its
                            ' end coordinates and azimuth become the start of the next straight.
                            jszb(jdlt(i), 1 / jdr(i), 0, sn(k - 1), sx(k - 1), sy(k - 1), jdlt(i))
                            sn(k) = DMS_xs(n)
                            sr(k) = 0
                            sh(k) = 0
                            sx(k) = x
                            sy(k) = y
                            k = i * 4 + 4
                        Next

                        ' After the last pass k is (m-1)*4+4, so k-3 is the end slot (m-1)*4+1.
                        ' The end record sits 0.01 past the end chainage. Its coordinates and
                        ' radii are zero, and its azimuth is taken from IP m-2 to IP m-1.
                        zbiii = k - 3
                        ' The end record holds a chainage, not a position. Its zero coordinates
                        ' are never taken from the file's end point.
                        slc(zbiii) = jdlc(m) + 0.01
                        sx(zbiii) = 0
                        sy(zbiii) = 0
                        sr(zbiii) = 0
                        sh(zbiii) = 0
                        ' For a single IP, m-2 is 0, so the azimuth runs from the start point to
                        ' IP 1.
                        sn(zbiii) = clacJD_xs(jdx(m - 1) - jdx(m - 2), jdy(m - 1) - jdy(m - 2))
                    Else
                        ' Element-point layout: each line holds its start chainage, an end
                        ' chainage, x, y, azimuth, start radius and end radius. The end chainage
                        ' in field 1 is read only from the last line, for the extra end record.
                        ' Strings are converted implicitly to the array types.
                        zbiii = lastLine + 1
                        ' The arrays get one slot per data line plus the end record. zbiii is the
                        ' last index in both layouts.
                        ReDim slc(zbiii), sx(zbiii), sy(zbiii), sr(zbiii), sh(zbiii), sn(zbiii)
                        Dim arr() As String
                        For i = 0 To zbiii - 1
                            arr = Split(temp(i), ",")
                            ' Each field goes through VB's implicit string-to-Double conversion,
                            ' which uses the current culture and throws on empty or non-numeric
                            ' text. Lines need at least seven fields.
                            slc(i) = arr(0)
                            sx(i) = arr(2)
                            sy(i) = arr(3)
                            ' In this layout the azimuth is copied as written, unlike the
                            ' intersection layout, which builds it with DMS_xs.
                            sn(i) = arr(4)
                            sr(i) = arr(5)
                            sh(i) = arr(6)
                        Next
                        arr = Split(temp(zbiii - 1), ",")
                        ' Field 1 of the last line is the end record's chainage. Its coordinates,
                        ' azimuth and radii are all zero, as in the intersection layout.
                        slc(zbiii) = arr(1)
                        sx(zbiii) = 0
                        sy(zbiii) = 0
                        sn(zbiii) = 0
                        sr(zbiii) = 0
                        sh(zbiii) = 0
                        ' Only this layout is converted for breaks. Chainages built by the
                        ' intersection method are left on the scale of the start chainage.
                        If bDl = True Then
                            For i = 0 To zbiii
                                ' Breaks are tested in file order. Each test sees the value
                                ' already shifted by earlier breaks, which is why the break table
                                ' itself was shifted onto that running scale.
                                For j = 0 To ddd
                                    ' A value strictly between the two chainages of a break does
                                    ' not exist on the road. The method shows a message and
                                    ' returns, so none of the files after this one get loaded.
                                    If slc(i) > dlq(j) And slc(i) < dlz(j) Then
                                        MsgBox("桩号不存在，请检查断链数据！", vbExclamation + vbOKOnly, "注意")
                                        Exit Sub
                                    End If
                                    ' And binds tighter than Or. This reads as (at or past the
                                    ' after-chainage of a break that jumps forward) or (past the
                                    ' before-chainage of a break that steps back). With 1200→1250
                                    ' (dlc 50), 1300 becomes 1250. With 2000→1980 (dlc -20), 2010
                                    ' becomes 2030.
                                    If slc(i) >= dlz(j) And dlc(j) > 0 Or slc(i) > dlq(j) And dlc(j) < 0 Then
                                        ' Example with both breaks: 2100 passes the first break
                                        ' and becomes 2050. The second break, now 1950→1930, then
                                        ' sees 2050 > 1950 with dlc -20 and gives 2070.
                                        slc(i) = slc(i) - dlc(j)
                                    End If
                                Next
                                ' A negative value is compared by its magnitude with each break's
                                ' after-chainage, and dlc is taken off while the sign is kept.
                                If slc(i) < 0 Then
                                    For j = 0 To ddd
                                        ' Each break whose after-chainage the magnitude exceeds
                                        ' subtracts its dlc from the signed value. With 1200→1250,
                                        ' -1300 becomes -1350.
                                        If Math.Abs(slc(i)) > dlz(j) Then slc(i) = slc(i) - dlc(j)
                                    Next
                                End If
                            Next
                        End If
                    End If

                End If
            End If

        Catch ex As Exception
            ' A failure here leaves the alignment arrays as far as they got. The method still goes
            ' on to the vertical file.
            MsgBox("读取平曲线参数错误！", Title:="错误")
        End Try
        Try
            ' Vertical curves are read next and converted with the same break table as the element
            ' points.
            If System.IO.File.Exists(AppPath + "参数文件\" + openFileName + "\竖曲线参数.txt") Then
                Dim aFileStream As New System.IO.FileStream(AppPath + "参数文件\" + openFileName + "\竖曲线参数.txt", System.IO.FileMode.Open)
                Dim aStreamReader As New System.IO.StreamReader(aFileStream, System.Text.Encoding.Default)
                Dim temp() As String
                Dim n As Integer
                temp = Split(aStreamReader.ReadToEnd(), vbCrLf)
                aStreamReader.Close()
                aFileStream.Close()

                ' Same trailing trim. A file of only blank lines leaves sss and the vertical
                ' arrays unchanged.
                n = UBound(temp)
                Do Until temp(n) <> ""
                    n = n - 1
                    If n < 0 Then Exit Do
                Loop
                If n >= 0 Then
                    ' sss is the last index of the vertical arrays, one less than the number of
                    ' data lines.
                    sss = n
                    ' Vertical layout: chainage, elevation, radius. The first and last lines are
                    ' read for two fields only, and their radius is 0.
                    ReDim glc(sss), bg(sss), rg(sss)

                    Dim arr() As String
                    ' The first line needs two fields, chainage then elevation, converted
                    ' implicitly to the array types.
                    arr = Split(temp(0), Delimiter:=",")
                    glc(0) = arr(0)
                    bg(0) = arr(1)
                    rg(0) = 0

                    ' With a single data line n is 0, so this reads the same line as the first.
                    ' The middle loop then does not run.
                    arr = Split(temp(n), Delimiter:=",")
                    glc(sss) = arr(0)
                    bg(sss) = arr(1)
                    rg(sss) = 0
                    ' Middle lines need three fields. The third is the radius at that point and
                    ' may be any number the conversion accepts.
                    For i = 1 To n - 1
                        arr = Split(temp(i), Delimiter:=",")
                        glc(i) = arr(0)
                        bg(i) = arr(1)
                        rg(i) = arr(2)
                    Next
                    ' The same bDl gate as the alignment. A break table loaded earlier applies to
                    ' every chainage-based file.
                    If bDl = True Then
                        For i = 0 To sss
                            For j = 0 To ddd
                                If glc(i) > dlq(j) And glc(i) < dlz(j) Then
                                    MsgBox("桩号不存在，请检查断链数据！", vbExclamation + vbOKOnly, "注意")
                                    ' Returning here skips the superelevation, widening and slope
                                    ' reads.
                                    Exit Sub
                                End If
                                ' Same break rule as the horizontal element points.
                                If glc(i) >= dlz(j) And dlc(j) > 0 Or glc(i) > dlq(j) And dlc(j) < 0 Then glc(i) = glc(i) - dlc(j)
                            Next

                            If glc(i) < 0 Then
                                For j = 0 To ddd
                                    ' Same magnitude rule for negative chainages as the element
                                    ' points.
                                    If Math.Abs(glc(i)) > dlz(j) Then glc(i) = glc(i) - dlc(j)
                                Next
                            End If
                        Next
                    End If
                End If
            End If
        Catch ex As Exception
            ' The vertical arrays keep whatever was parsed before the failure, and sss already
            ' holds the new last index.
            MsgBox("读取竖曲线参数错误！", Title:="错误")
        End Try

        Try
            ' Second read of 其他参数, for its second line.
            If System.IO.File.Exists(AppPath + "参数文件\" + openFileName + "\其他参数.txt") Then
                Dim aFileStream As New System.IO.FileStream(AppPath + "参数文件\" + openFileName + "\其他参数.txt", System.IO.FileMode.Open)
                Dim aStreamReader As New System.IO.StreamReader(aFileStream, System.Text.Encoding.Default)
                Dim temp() As String
                temp = Split(aStreamReader.ReadToEnd(), vbCrLf)
                aStreamReader.Close()
                aFileStream.Close()
                ' UBound > 0 guarantees temp(1) exists. A one-line file leaves cglxCalc as it was.
                If UBound(temp) > 0 Then
                    ' The second line gives the superelevation type: 线性 gives 0, any other text
                    ' gives 1.
                    If temp(1) = "线性" Then
                        ' Only an exact match with 线性 selects 0. Surrounding spaces or any other
                        ' text select 1.
                        cglxCalc = 0
                    Else
                        cglxCalc = 1
                    End If
                End If
            End If
        Catch ex As Exception
            MsgBox("读取其他参数中超高类型参数错误！", Title:="错误")
        End Try

        Try
            ' Superelevation is read after cglxCalc is set, though nothing in this parse reads
            ' cglxCalc.
            If System.IO.File.Exists(AppPath + "参数文件\" + openFileName + "\超高参数.txt") Then
                Dim aFileStream As New System.IO.FileStream(AppPath + "参数文件\" + openFileName + "\超高参数.txt", System.IO.FileMode.Open)
                Dim aStreamReader As New System.IO.StreamReader(aFileStream, System.Text.Encoding.Default)
                Dim temp() As String

                Dim n As Integer
                temp = Split(aStreamReader.ReadToEnd(), vbCrLf)
                aStreamReader.Close()
                aFileStream.Close()
                ' Same trailing trim. ccc below becomes the count of data lines.
                n = UBound(temp)
                Do Until temp(n) <> ""
                    n = n - 1
                    If n < 0 Then Exit Do
                Loop
                If n >= 0 Then
                    ' ccc is one past the last data line. The extra slot is the end record, built
                    ' from fields 3–5 of the last line.
                    ccc = n + 1
                    ReDim ck(ccc), cf(ccc), cu(ccc), cz(ccc)
                    Dim arr() As String
                    ' Each data line needs at least six fields: 0 start chainage, 1 and 2
                    ' percentages, 3 a chainage used only for the end record, 4 and 5 percentages.
                    For i = 0 To ccc - 1
                        arr = Split(temp(i), Delimiter:=",")
                        ck(i) = arr(0)
                        ' Percentages become fractions, so 4 becomes 0.04.
                        cf(i) = arr(1) / 100
                        cu(i) = arr(2) / 100
                        ' cz is 0 when the two averages are equal.
                        If ((cf(i) + arr(4) / 100) / 2) = ((cu(i) + arr(5) / 100) / 2) Then
                            cz(i) = 0
                        ElseIf ((cf(i) + arr(4) / 100) / 2) > ((cu(i) + arr(5) / 100) / 2) Then
                            cz(i) = 2 '左坡
                        Else
                            cz(i) = 1 '右破
                        End If
                    Next
                    ' The end record takes field 3 of the last line as its chainage and fields 4
                    ' and 5 as its percentages.
                    arr = Split(temp(ccc - 1), Delimiter:=",")
                    ck(ccc) = arr(3)
                    cf(ccc) = arr(4) / 100
                    cu(ccc) = arr(5) / 100
                    If ((cf(ccc) + arr(4)) / 2) = ((cu(ccc) + arr(5)) / 2) Then
                        cz(ccc) = 0
                    ElseIf ((cf(ccc) + arr(4)) / 2) > ((cu(ccc) + arr(5)) / 2) Then
                        cz(ccc) = 2 '左坡
                    Else
                        cz(ccc) = 1 '右破
                    End If

                    ' Same break rule as the element points, applied to ck. The end record at
                    ' index ccc is included.
                    If bDl = True Then
                        For i = 0 To ccc
                            For j = 0 To ddd
                                If ck(i) > dlq(j) And ck(i) < dlz(j) Then
                                    MsgBox("桩号不存在，请检查断链数据！", vbExclamation + vbOKOnly, "注意")
                                    ' Leaving here skips widening and all four slope files.
                                    Exit Sub
                                End If
                                ' Same break rule as the horizontal element points.
                                If ck(i) >= dlz(j) And dlc(j) > 0 Or ck(i) > dlq(j) And dlc(j) < 0 Then ck(i) = ck(i) - dlc(j)
                            Next

                            If ck(i) < 0 Then
                                For j = 0 To ddd
                                    ' Same magnitude rule for negative chainages.
                                    If Math.Abs(ck(i)) > dlz(j) Then ck(i) = ck(i) - dlc(j)
                                Next
                            End If
                        Next
                    End If
                End If
            End If
        Catch ex As Exception
            ' The superelevation arrays keep whatever was parsed before the failure.
            MsgBox("读取超高参数错误！", Title:="错误")
        End Try

        Try
            ' Widening is read with the same pattern: trim, parse into arrays one slot larger than
            ' the line count, then convert chainages.
            If System.IO.File.Exists(AppPath + "参数文件\" + openFileName + "\超高宽度参数.txt") Then
                Dim aFileStream As New System.IO.FileStream(AppPath + "参数文件\" + openFileName + "\超高宽度参数.txt", System.IO.FileMode.Open)
                Dim aStreamReader As New System.IO.StreamReader(aFileStream, System.Text.Encoding.Default)
                Dim temp() As String
                Dim n As Integer
                temp = Split(aStreamReader.ReadToEnd(), vbCrLf)
                aStreamReader.Close()

                aFileStream.Close()
                n = UBound(temp)
                Do Until temp(n) <> ""
                    n = n - 1
                    If n < 0 Then Exit Do
                Loop
                If n >= 0 Then
                    ' Each widening line needs at least 12 fields: 0 start chainage, 2 czk, 3–6
                    ' start values, 11 a percentage. Fields 1 and 7–10 of the last line form the
                    ' end record.
                    cgkdi = n + 1
                    ReDim cklc(cgkdi), czk(cgkdi), clkz(cgkdi), clky(cgkdi), cjkz(cgkdi), cjky(cgkdi), cjp(cgkdi)
                    Dim arr() As String
                    ' Fields 7 to 10 are read only from the last line, so every other line just
                    ' needs to reach field 11.
                    For i = 0 To cgkdi - 1
                        arr = Split(temp(i), Delimiter:=",")

                        cklc(i) = arr(0)
                        czk(i) = arr(2)
                        clkz(i) = arr(3)
                        clky(i) = arr(4)
                        cjkz(i) = arr(5)
                        cjky(i) = arr(6)
                        ' Field 11 is a percentage, stored as a fraction. A value of 3 becomes
                        ' 0.03.
                        cjp(i) = arr(11) / 100
                    Next
                    arr = Split(temp(cgkdi - 1), Delimiter:=",")
                    cklc(cgkdi) = arr(1)
                    ' czk for the end record repeats field 2 of the last line. It is the only end
                    ' value not taken from a separate end field.
                    czk(cgkdi) = arr(2)
                    clkz(cgkdi) = arr(7)
                    clky(cgkdi) = arr(8)
                    cjkz(cgkdi) = arr(9)
                    cjky(cgkdi) = arr(10)
                    cjp(cgkdi) = arr(11) / 100

                    ' Same break rule as the element points, applied to cklc, including the end
                    ' record.
                    If bDl = True Then
                        For i = 0 To cgkdi
                            For j = 0 To ddd
                                If cklc(i) > dlq(j) And cklc(i) < dlz(j) Then
                                    MsgBox("桩号不存在，请检查断链数据！", vbExclamation + vbOKOnly, "注意")
                                    Exit Sub
                                End If
                                ' Same break rule as the horizontal element points.
                                If cklc(i) >= dlz(j) And dlc(j) > 0 Or cklc(i) > dlq(j) And dlc(j) < 0 Then cklc(i) = cklc(i) - dlc(j)
                            Next


                            ' Same magnitude rule for negative chainages.
                            If cklc(i) < 0 Then
                                For j = 0 To ddd
                                    If Math.Abs(cklc(i)) > dlz(j) Then cklc(i) = cklc(i) - dlc(j)
                                Next
                            End If

                        Next
                    End If
                End If
            End If
        Catch ex As Exception
            ' The widening arrays keep whatever was parsed before the failure.
            MsgBox("读取超高宽度参数错误！", Title:="错误")
        End Try

        Try
            If System.IO.File.Exists(AppPath + "参数文件\" + openFileName + "\其他参数.txt") Then
                Dim aFileStream As New System.IO.FileStream(AppPath + "参数文件\" + openFileName + "\其他参数.txt", System.IO.FileMode.Open)
                Dim aStreamReader As New System.IO.StreamReader(aFileStream, System.Text.Encoding.Default)
                Dim temp() As String
                temp = Split(aStreamReader.ReadToEnd(), vbCrLf)
                aStreamReader.Close()
                aFileStream.Close()
                If UBound(temp) > 0 Then
                    ' 未设置 leaves tftj or wftj unchanged. Otherwise CDbl then CInt applies, so 3.0
                    ' gives 3 and 2.5 rounds half to even, giving 2. With fewer than four lines,
                    ' temp(2) or temp(3) throws and the message appears.
                    If temp(2) <> "未设置" Then tftj = CInt(CDbl(temp(2)))
                    If temp(3) <> "未设置" Then wftj = CInt(CDbl(temp(3)))
                End If
            End If
        Catch ex As Exception
            ' A failure here keeps the earlier tftj and wftj. If temp(2) parsed and temp(3)
            ' failed, tftj is already updated.
            MsgBox("读取其他参数中填挖方最大边坡参数错误！", Title:="错误")
        End Try

        Try
            ' Left fill is the first slope file. Its end record depends on tftj, which was set
            ' just above.
            If System.IO.File.Exists(AppPath + "参数文件\" + openFileName + "\左幅填方参数.txt") Then
                Dim aFileStream As New System.IO.FileStream(AppPath + "参数文件\" + openFileName + "\左幅填方参数.txt", System.IO.FileMode.Open)
                Dim aStreamReader As New System.IO.StreamReader(aFileStream, System.Text.Encoding.Default)
                Dim temp() As String
                Dim n As Integer
                temp = Split(aStreamReader.ReadToEnd(), vbCrLf)
                aStreamReader.Close()
                aFileStream.Close()
                ' Same trailing trim. A file of only blank lines leaves tzi and all fill arrays as
                ' they were.
                n = UBound(temp)
                Do Until temp(n) <> ""
                    n = n - 1
                    If n < 0 Then Exit Do
                Loop
                If n >= 0 Then
                    ' Every fill line is read for 15 fields, so each line must carry at least 15.
                    tzi = n + 1
                    ' All fifteen arrays are replaced together, so each has tzi + 1 slots.
                    ReDim tzk(tzi), tzko(tzi), tzpo(tzi), tzgo(tzi), tzkt(tzi), tzpt(tzi), tzgt(tzi), tzks(tzi), tzps(tzi), tzgs(tzi), tzkf(tzi), tzpf(tzi), tzgf(tzi), tzkv(tzi), tzpv(tzi)
                    Dim arr() As String
                    For i = 0 To tzi - 1
                        arr = Split(temp(i), Delimiter:=",")
                        ' Fields are assigned in order to the fifteen arrays. A line with fewer
                        ' than 15 fields throws at the first missing index.
                        tzk(i) = arr(0)
                        tzko(i) = arr(1)
                        tzpo(i) = arr(2)
                        tzgo(i) = arr(3)
                        tzkt(i) = arr(4)
                        tzpt(i) = arr(5)
                        tzgt(i) = arr(6)
                        tzks(i) = arr(7)
                        tzps(i) = arr(8)
                        tzgs(i) = arr(9)
                        tzkf(i) = arr(10)
                        tzpf(i) = arr(11)
                        tzgf(i) = arr(12)
                        tzkv(i) = arr(13)
                        tzpv(i) = arr(14)
                    Next
                    ' The end record comes from the last line according to tftj. With t tiers the
                    ' start block spans fields 0 to 3t-1 and the end block begins at field 3t; for
                    ' example, tftj 2 takes the end chainage from field 6. A tftj outside 1–5
                    ' leaves the end record at zero.
                    arr = Split(temp(tzi - 1), Delimiter:=",")
                    ' Case t copies 3t values from fields 3t to 6t−1 into the first 3t arrays, in
                    ' the same order as the loop, so the last line needs at least 6t fields. tftj
                    ' 5 reads to field 29.
                    Select Case tftj
                        Case 1
                            tzk(tzi) = arr(3)
                            tzko(tzi) = arr(4)
                            tzpo(tzi) = arr(5)
                        Case 2
                            tzk(tzi) = arr(6)
                            tzko(tzi) = arr(7)
                            tzpo(tzi) = arr(8)
                            tzgo(tzi) = arr(9)
                            tzkt(tzi) = arr(10)
                            tzpt(tzi) = arr(11)
                        Case 3
                            tzk(tzi) = arr(9)
                            tzko(tzi) = arr(10)
                            tzpo(tzi) = arr(11)
                            tzgo(tzi) = arr(12)
                            tzkt(tzi) = arr(13)
                            tzpt(tzi) = arr(14)
                            tzgt(tzi) = arr(15)
                            tzks(tzi) = arr(16)
                            tzps(tzi) = arr(17)
                        Case 4
                            tzk(tzi) = arr(12)
                            tzko(tzi) = arr(13)
                            tzpo(tzi) = arr(14)
                            tzgo(tzi) = arr(15)
                            tzkt(tzi) = arr(16)
                            tzpt(tzi) = arr(17)
                            tzgt(tzi) = arr(18)
                            tzks(tzi) = arr(19)
                            tzps(tzi) = arr(20)
                            tzgs(tzi) = arr(21)
                            tzkf(tzi) = arr(22)
                            tzpf(tzi) = arr(23)
                        Case 5
                            tzk(tzi) = arr(15)
                            tzko(tzi) = arr(16)
                            tzpo(tzi) = arr(17)
                            tzgo(tzi) = arr(18)
                            tzkt(tzi) = arr(19)
                            tzpt(tzi) = arr(20)
                            tzgt(tzi) = arr(21)
                            tzks(tzi) = arr(22)
                            tzps(tzi) = arr(23)
                            tzgs(tzi) = arr(24)
                            tzkf(tzi) = arr(25)
                            tzpf(tzi) = arr(26)
                            tzgf(tzi) = arr(27)
                            tzkv(tzi) = arr(28)
                            tzpv(tzi) = arr(29)
                    End Select
                    ' Fill files use the simpler break rule described below. The element points,
                    ' vertical, superelevation and widening files use the two-sided rule.
                    If bDl = True Then
                        For i = 0 To tzi
                            For j = 0 To ddd
                                ' This break rule differs from the one above. There is no check
                                ' for a chainage inside a break, and every value past a break's
                                ' before-chainage is shifted by dlc. With 1200→1250, 1300 becomes
                                ' 1250.
                                If tzk(i) > dlq(j) Then tzk(i) = tzk(i) - dlc(j)

                            Next
                            ' A negative fill chainage is only reprocessed after the forward pass
                            ' has already shifted it.
                            If tzk(i) < 0 Then
                                For j = 0 To ddd
                                    ' A negative value is made positive and shifted. The second
                                    ' test sees the value already changed by the first.
                                    If Math.Abs(tzk(i)) > dlq(j) Then tzk(i) = Math.Abs(tzk(i)) - dlc(j)
                                    If Math.Abs(tzk(i)) > dlz(j) And Math.Abs(tzk(i)) <= dlq(j) Then tzk(i) = Math.Abs(tzk(i)) - dlc(j)
                                Next
                            End If
                        Next
                    End If
                End If
            End If
        Catch ex As Exception
            ' The left fill arrays keep whatever was parsed before the failure.
            MsgBox("读取左幅填方参数错误！", Title:="错误")
        End Try
        Try
            ' Right fill mirrors the left fill, with its own count tyi and arrays.
            If System.IO.File.Exists(AppPath + "参数文件\" + openFileName + "\右幅填方参数.txt") Then
                Dim aFileStream As New System.IO.FileStream(AppPath + "参数文件\" + openFileName + "\右幅填方参数.txt", System.IO.FileMode.Open)
                Dim aStreamReader As New System.IO.StreamReader(aFileStream, System.Text.Encoding.Default)
                Dim temp() As String
                Dim n As Integer
                temp = Split(aStreamReader.ReadToEnd(), vbCrLf)
                aStreamReader.Close()
                aFileStream.Close()
                ' Same trailing trim.
                n = UBound(temp)
                Do Until temp(n) <> ""
                    n = n - 1
                    If n < 0 Then Exit Do
                Loop
                If n >= 0 Then
                    ' tyi is the number of data lines and the index of the end record.
                    tyi = n + 1
                    ' Same layout and tier rule as the left fill, and it also follows tftj.
                    ReDim tyk(tyi), tyko(tyi), typo(tyi), tygo(tyi), tykt(tyi), typt(tyi), tygt(tyi), tyks(tyi), typs(tyi), tygs(tyi), tykf(tyi), typf(tyi), tygf(tyi), tykv(tyi), typv(tyi)
                    Dim arr() As String
                    For i = 0 To tyi - 1
                        arr = Split(temp(i), Delimiter:=",")
                        ' A line with fewer than 15 fields throws here, as in the left fill.
                        tyk(i) = arr(0)
                        tyko(i) = arr(1)
                        typo(i) = arr(2)
                        tygo(i) = arr(3)
                        tykt(i) = arr(4)
                        typt(i) = arr(5)
                        tygt(i) = arr(6)
                        tyks(i) = arr(7)
                        typs(i) = arr(8)
                        tygs(i) = arr(9)
                        tykf(i) = arr(10)
                        typf(i) = arr(11)
                        tygf(i) = arr(12)
                        tykv(i) = arr(13)
                        typv(i) = arr(14)
                    Next
                    ' tftj selects the end block here too.
                    arr = Split(temp(tyi - 1), Delimiter:=",")
                    ' The same tftj value drives both fill sides, so the left and right files must
                    ' use the same tier count.
                    Select Case tftj
                        Case 1
                            tyk(tyi) = arr(3)
                            tyko(tyi) = arr(4)
                            typo(tyi) = arr(5)
                        Case 2
                            tyk(tyi) = arr(6)
                            tyko(tyi) = arr(7)
                            typo(tyi) = arr(8)
                            tygo(tyi) = arr(9)
                            tykt(tyi) = arr(10)
                            typt(tyi) = arr(11)
                        Case 3
                            tyk(tyi) = arr(9)
                            tyko(tyi) = arr(10)
                            typo(tyi) = arr(11)
                            tygo(tyi) = arr(12)
                            tykt(tyi) = arr(13)
                            typt(tyi) = arr(14)
                            tygt(tyi) = arr(15)
                            tyks(tyi) = arr(16)
                            typs(tyi) = arr(17)
                        Case 4
                            tyk(tyi) = arr(12)
                            tyko(tyi) = arr(13)
                            typo(tyi) = arr(14)
                            tygo(tyi) = arr(15)
                            tykt(tyi) = arr(16)
                            typt(tyi) = arr(17)
                            tygt(tyi) = arr(18)
                            tyks(tyi) = arr(19)
                            typs(tyi) = arr(20)
                            tygs(tyi) = arr(21)
                            tykf(tyi) = arr(22)
                            typf(tyi) = arr(23)
                        Case 5
                            tyk(tyi) = arr(15)
                            tyko(tyi) = arr(16)
                            typo(tyi) = arr(17)
                            tygo(tyi) = arr(18)
                            tykt(tyi) = arr(19)
                            typt(tyi) = arr(20)
                            tygt(tyi) = arr(21)
                            tyks(tyi) = arr(22)
                            typs(tyi) = arr(23)
                            tygs(tyi) = arr(24)
                            tykf(tyi) = arr(25)
                            typf(tyi) = arr(26)
                            tygf(tyi) = arr(27)
                            tykv(tyi) = arr(28)
                            typv(tyi) = arr(29)
                    End Select
                    ' Same fill break rule, applied to tyk.
                    If bDl = True Then
                        For i = 0 To tyi
                            For j = 0 To ddd
                                ' Same break rule as the left fill.
                                If tyk(i) > dlq(j) Then tyk(i) = tyk(i) - dlc(j)
                            Next
                            ' Same handling of negative values as the left fill.
                            If tyk(i) < 0 Then
                                For j = 0 To ddd
                                    If Math.Abs(tyk(i)) > dlq(j) Then tyk(i) = Math.Abs(tyk(i)) - dlc(j)
                                    If Math.Abs(tyk(i)) > dlz(j) And Math.Abs(tyk(i)) <= dlq(j) Then tyk(i) = Math.Abs(tyk(i)) - dlc(j)
                                Next
                            End If
                        Next
                    End If
                End If
            End If
        Catch ex As Exception
            ' The right fill arrays keep whatever was parsed before the failure.
            MsgBox("读取右幅填方参数错误！", Title:="错误")
        End Try

        Try
            ' Cut files are read last. Their end records depend on wftj from 其他参数.
            If System.IO.File.Exists(AppPath + "参数文件\" + openFileName + "\左幅挖方参数.txt") Then
                Dim aFileStream As New System.IO.FileStream(AppPath + "参数文件\" + openFileName + "\左幅挖方参数.txt", System.IO.FileMode.Open)
                Dim aStreamReader As New System.IO.StreamReader(aFileStream, System.Text.Encoding.Default)
                Dim temp() As String
                Dim n As Integer
                temp = Split(aStreamReader.ReadToEnd(), vbCrLf)
                aStreamReader.Close()
                aFileStream.Close()
                ' Same trailing trim.
                n = UBound(temp)
                Do Until temp(n) <> ""
                    n = n - 1
                    If n < 0 Then Exit Do
                Loop
                If n >= 0 Then
                    ' Every cut line is read for 30 fields. The end block for wftj = t begins at
                    ' field 3t. A wftj outside 1–10 leaves the end record at zero.
                    wzi = n + 1
                    ' All thirty arrays are replaced together, with wzi + 1 slots each.
                    ReDim wzk(wzi), wzko(wzi), wzpo(wzi), wzgo(wzi), wzkt(wzi), wzpt(wzi), wzgt(wzi), wzks(wzi), wzps(wzi), wzgs(wzi), wzkf(wzi), wzpf(wzi), wzgf(wzi), wzkv(wzi), wzpv(wzi), wzgv(wzi), wzkx(wzi), wzpx(wzi), wzgx(wzi), wzke(wzi), wzpe(wzi), wzge(wzi), wzkh(wzi), wzph(wzi), wzgh(wzi), wzkn(wzi), wzpn(wzi), wzgn(wzi), wzkz(wzi), wzpz(wzi)
                    Dim arr() As String
                    For i = 0 To wzi - 1
                        arr = Split(temp(i), Delimiter:=",")
                        ' Each cut line is read for fields 0 to 29, and a shorter line throws.
                        wzk(i) = arr(0)
                        wzko(i) = arr(1)
                        wzpo(i) = arr(2)
                        wzgo(i) = arr(3)
                        wzkt(i) = arr(4)
                        wzpt(i) = arr(5)
                        wzgt(i) = arr(6)
                        wzks(i) = arr(7)
                        wzps(i) = arr(8)
                        wzgs(i) = arr(9)
                        wzkf(i) = arr(10)
                        wzpf(i) = arr(11)
                        wzgf(i) = arr(12)
                        wzkv(i) = arr(13)
                        wzpv(i) = arr(14)
                        wzgv(i) = arr(15)
                        wzkx(i) = arr(16)
                        wzpx(i) = arr(17)
                        wzgx(i) = arr(18)
                        wzke(i) = arr(19)
                        wzpe(i) = arr(20)
                        wzge(i) = arr(21)
                        wzkh(i) = arr(22)
                        wzph(i) = arr(23)
                        wzgh(i) = arr(24)
                        wzkn(i) = arr(25)
                        wzpn(i) = arr(26)
                        wzgn(i) = arr(27)
                        wzkz(i) = arr(28)
                        wzpz(i) = arr(29)
                    Next
                    ' With wftj 4 the end chainage comes from field 12.
                    arr = Split(temp(wzi - 1), Delimiter:=",")
                    ' Case t copies 3t values from fields 3t to 6t−1 in loop order. wftj 10 reads
                    ' up to field 59, so its last line needs 60 fields.
                    Select Case wftj
                        Case 1
                            wzk(wzi) = arr(3)
                            wzko(wzi) = arr(4)
                            wzpo(wzi) = arr(5)
                        Case 2
                            wzk(wzi) = arr(6)
                            wzko(wzi) = arr(7)
                            wzpo(wzi) = arr(8)
                            wzgo(wzi) = arr(9)
                            wzkt(wzi) = arr(10)
                            wzpt(wzi) = arr(11)
                        Case 3
                            wzk(wzi) = arr(9)
                            wzko(wzi) = arr(10)
                            wzpo(wzi) = arr(11)
                            wzgo(wzi) = arr(12)
                            wzkt(wzi) = arr(13)
                            wzpt(wzi) = arr(14)
                            wzgt(wzi) = arr(15)
                            wzks(wzi) = arr(16)
                            wzps(wzi) = arr(17)
                        Case 4
                            wzk(wzi) = arr(12)
                            wzko(wzi) = arr(13)
                            wzpo(wzi) = arr(14)
                            wzgo(wzi) = arr(15)
                            wzkt(wzi) = arr(16)
                            wzpt(wzi) = arr(17)
                            wzgt(wzi) = arr(18)
                            wzks(wzi) = arr(19)
                            wzps(wzi) = arr(20)
                            wzgs(wzi) = arr(21)
                            wzkf(wzi) = arr(22)
                            wzpf(wzi) = arr(23)
                        Case 5
                            wzk(wzi) = arr(15)
                            wzko(wzi) = arr(16)
                            wzpo(wzi) = arr(17)
                            wzgo(wzi) = arr(18)
                            wzkt(wzi) = arr(19)
                            wzpt(wzi) = arr(20)
                            wzgt(wzi) = arr(21)
                            wzks(wzi) = arr(22)
                            wzps(wzi) = arr(23)
                            wzgs(wzi) = arr(24)
                            wzkf(wzi) = arr(25)
                            wzpf(wzi) = arr(26)
                            wzgf(wzi) = arr(27)
                            wzkv(wzi) = arr(28)
                            wzpv(wzi) = arr(29)
                        ' From case 6 on, the end block reaches past field 29, so the last line
                        ' carries more fields than the other lines need.
                        Case 6
                            wzk(wzi) = arr(18)
                            wzko(wzi) = arr(19)
                            wzpo(wzi) = arr(20)
                            wzgo(wzi) = arr(21)
                            wzkt(wzi) = arr(22)
                            wzpt(wzi) = arr(23)
                            wzgt(wzi) = arr(24)
                            wzks(wzi) = arr(25)
                            wzps(wzi) = arr(26)
                            wzgs(wzi) = arr(27)
                            wzkf(wzi) = arr(28)
                            wzpf(wzi) = arr(29)
                            wzgf(wzi) = arr(30)
                            wzkv(wzi) = arr(31)
                            wzpv(wzi) = arr(32)
                            wzgv(wzi) = arr(33)
                            wzkx(wzi) = arr(34)
                            wzpx(wzi) = arr(35)
                        Case 7
                            wzk(wzi) = arr(21)
                            wzko(wzi) = arr(22)
                            wzpo(wzi) = arr(23)
                            wzgo(wzi) = arr(24)
                            wzkt(wzi) = arr(25)
                            wzpt(wzi) = arr(26)
                            wzgt(wzi) = arr(27)
                            wzks(wzi) = arr(28)
                            wzps(wzi) = arr(29)
                            wzgs(wzi) = arr(30)
                            wzkf(wzi) = arr(31)
                            wzpf(wzi) = arr(32)
                            wzgf(wzi) = arr(33)
                            wzkv(wzi) = arr(34)
                            wzpv(wzi) = arr(35)
                            wzgv(wzi) = arr(36)
                            wzkx(wzi) = arr(37)
                            wzpx(wzi) = arr(38)
                            wzgx(wzi) = arr(39)
                            wzke(wzi) = arr(40)
                            wzpe(wzi) = arr(41)
                        Case 8
                            wzk(wzi) = arr(24)
                            wzko(wzi) = arr(25)
                            wzpo(wzi) = arr(26)
                            wzgo(wzi) = arr(27)
                            wzkt(wzi) = arr(28)
                            wzpt(wzi) = arr(29)
                            wzgt(wzi) = arr(30)
                            wzks(wzi) = arr(31)
                            wzps(wzi) = arr(32)
                            wzgs(wzi) = arr(33)
                            wzkf(wzi) = arr(34)
                            wzpf(wzi) = arr(35)
                            wzgf(wzi) = arr(36)
                            wzkv(wzi) = arr(37)
                            wzpv(wzi) = arr(38)
                            wzgv(wzi) = arr(39)
                            wzkx(wzi) = arr(40)
                            wzpx(wzi) = arr(41)
                            wzgx(wzi) = arr(42)
                            wzke(wzi) = arr(43)
                            wzpe(wzi) = arr(44)
                            wzge(wzi) = arr(45)
                            wzkh(wzi) = arr(46)
                            wzph(wzi) = arr(47)
                        Case 9
                            wzk(wzi) = arr(27)
                            wzko(wzi) = arr(28)
                            wzpo(wzi) = arr(29)
                            wzgo(wzi) = arr(30)
                            wzkt(wzi) = arr(31)
                            wzpt(wzi) = arr(32)
                            wzgt(wzi) = arr(33)
                            wzks(wzi) = arr(34)
                            wzps(wzi) = arr(35)
                            wzgs(wzi) = arr(36)
                            wzkf(wzi) = arr(37)
                            wzpf(wzi) = arr(38)
                            wzgf(wzi) = arr(39)
                            wzkv(wzi) = arr(40)
                            wzpv(wzi) = arr(41)
                            wzgv(wzi) = arr(42)
                            wzkx(wzi) = arr(43)
                            wzpx(wzi) = arr(44)
                            wzgx(wzi) = arr(45)
                            wzke(wzi) = arr(46)
                            wzpe(wzi) = arr(47)
                            wzge(wzi) = arr(48)
                            wzkh(wzi) = arr(49)
                            wzph(wzi) = arr(50)
                            wzgh(wzi) = arr(51)
                            wzkn(wzi) = arr(52)
                            wzpn(wzi) = arr(53)
                        Case 10
                            wzk(wzi) = arr(30)
                            wzko(wzi) = arr(31)
                            wzpo(wzi) = arr(32)
                            wzgo(wzi) = arr(33)
                            wzkt(wzi) = arr(34)
                            wzpt(wzi) = arr(35)
                            wzgt(wzi) = arr(36)
                            wzks(wzi) = arr(37)
                            wzps(wzi) = arr(38)
                            wzgs(wzi) = arr(39)
                            wzkf(wzi) = arr(40)
                            wzpf(wzi) = arr(41)
                            wzgf(wzi) = arr(42)
                            wzkv(wzi) = arr(43)
                            wzpv(wzi) = arr(44)
                            wzgv(wzi) = arr(45)
                            wzkx(wzi) = arr(46)
                            wzpx(wzi) = arr(47)
                            wzgx(wzi) = arr(48)
                            wzke(wzi) = arr(49)
                            wzpe(wzi) = arr(50)
                            wzge(wzi) = arr(51)
                            wzkh(wzi) = arr(52)
                            wzph(wzi) = arr(53)
                            wzgh(wzi) = arr(54)
                            wzkn(wzi) = arr(55)
                            wzpn(wzi) = arr(56)
                            wzgn(wzi) = arr(57)
                            wzkz(wzi) = arr(58)
                            wzpz(wzi) = arr(59)
                    End Select
                    ' Same break rule as the fill files, applied to wzk.
                    If bDl = True Then
                        For i = 0 To wzi
                            For j = 0 To ddd
                                ' Same break rule as the fill files.
                                If wzk(i) > dlq(j) Then wzk(i) = wzk(i) - dlc(j)
                            Next
                            ' Same handling of negative values as the fill files.
                            If wzk(i) < 0 Then
                                For j = 0 To ddd
                                    If Math.Abs(wzk(i)) > dlq(j) Then wzk(i) = Math.Abs(wzk(i)) - dlc(j)
                                    If Math.Abs(wzk(i)) > dlz(j) And Math.Abs(wzk(i)) <= dlq(j) Then wzk(i) = Math.Abs(wzk(i)) - dlc(j)
                                Next
                            End If
                        Next
                    End If
                End If
            End If
        Catch ex As Exception
            ' The left cut arrays keep whatever was parsed before the failure.
            MsgBox("读取左幅挖方参数错误！", Title:="错误")
        End Try
        Try
            ' Right cut mirrors the left cut, with its own count wyi.
            If System.IO.File.Exists(AppPath + "参数文件\" + openFileName + "\右幅挖方参数.txt") Then
                Dim aFileStream As New System.IO.FileStream(AppPath + "参数文件\" + openFileName + "\右幅挖方参数.txt", System.IO.FileMode.Open)
                Dim aStreamReader As New System.IO.StreamReader(aFileStream, System.Text.Encoding.Default)
                Dim temp() As String
                Dim n As Integer
                temp = Split(aStreamReader.ReadToEnd(), vbCrLf)
                aStreamReader.Close()
                aFileStream.Close()
                ' Same trailing trim.
                n = UBound(temp)
                Do Until temp(n) <> ""
                    n = n - 1
                    If n < 0 Then Exit Do
                Loop
                If n >= 0 Then
                    ' Same layout and wftj rule as the left cut.
                    wyi = n + 1
                    ReDim wyk(wyi), wyko(wyi), wypo(wyi), wygo(wyi), wykt(wyi), wypt(wyi), wygt(wyi), wyks(wyi), wyps(wyi), wygs(wyi), wykf(wyi), wypf(wyi), wygf(wyi), wykv(wyi), wypv(wyi), wygv(wyi), wykx(wyi), wypx(wyi), wygx(wyi), wyke(wyi), wype(wyi), wyge(wyi), wykh(wyi), wyph(wyi), wygh(wyi), wykn(wyi), wypn(wyi), wygn(wyi), wykz(wyi), wypz(wyi)
                    Dim arr() As String
                    For i = 0 To wyi - 1
                        arr = Split(temp(i), Delimiter:=",")
                        ' Each line needs at least 30 fields.
                        wyk(i) = arr(0)
                        wyko(i) = arr(1)
                        wypo(i) = arr(2)
                        wygo(i) = arr(3)
                        wykt(i) = arr(4)
                        wypt(i) = arr(5)
                        wygt(i) = arr(6)
                        wyks(i) = arr(7)
                        wyps(i) = arr(8)
                        wygs(i) = arr(9)
                        wykf(i) = arr(10)
                        wypf(i) = arr(11)
                        wygf(i) = arr(12)
                        wykv(i) = arr(13)
                        wypv(i) = arr(14)
                        wygv(i) = arr(15)
                        wykx(i) = arr(16)
                        wypx(i) = arr(17)
                        wygx(i) = arr(18)
                        wyke(i) = arr(19)
                        wype(i) = arr(20)
                        wyge(i) = arr(21)
                        wykh(i) = arr(22)
                        wyph(i) = arr(23)
                        wygh(i) = arr(24)
                        wykn(i) = arr(25)
                        wypn(i) = arr(26)
                        wygn(i) = arr(27)
                        wykz(i) = arr(28)
                        wypz(i) = arr(29)
                    Next
                    arr = Split(temp(wyi - 1), Delimiter:=",")
                    ' The same wftj value drives both cut sides, so the left and right cut files
                    ' must use the same tier count.
                    Select Case wftj
                        Case 1
                            wyk(wyi) = arr(3)
                            wyko(wyi) = arr(4)
                            wypo(wyi) = arr(5)
                        Case 2
                            wyk(wyi) = arr(6)
                            wyko(wyi) = arr(7)
                            wypo(wyi) = arr(8)
                            wygo(wyi) = arr(9)
                            wykt(wyi) = arr(10)
                            wypt(wyi) = arr(11)
                        Case 3
                            wyk(wyi) = arr(9)
                            wyko(wyi) = arr(10)
                            wypo(wyi) = arr(11)
                            wygo(wyi) = arr(12)
                            wykt(wyi) = arr(13)
                            wypt(wyi) = arr(14)
                            wygt(wyi) = arr(15)
                            wyks(wyi) = arr(16)
                            wyps(wyi) = arr(17)
                        Case 4
                            wyk(wyi) = arr(12)
                            wyko(wyi) = arr(13)
                            wypo(wyi) = arr(14)
                            wygo(wyi) = arr(15)
                            wykt(wyi) = arr(16)
                            wypt(wyi) = arr(17)
                            wygt(wyi) = arr(18)
                            wyks(wyi) = arr(19)
                            wyps(wyi) = arr(20)
                            wygs(wyi) = arr(21)
                            wykf(wyi) = arr(22)
                            wypf(wyi) = arr(23)
                        Case 5
                            wyk(wyi) = arr(15)
                            wyko(wyi) = arr(16)
                            wypo(wyi) = arr(17)
                            wygo(wyi) = arr(18)
                            wykt(wyi) = arr(19)
                            wypt(wyi) = arr(20)
                            wygt(wyi) = arr(21)
                            wyks(wyi) = arr(22)
                            wyps(wyi) = arr(23)
                            wygs(wyi) = arr(24)
                            wykf(wyi) = arr(25)
                            wypf(wyi) = arr(26)
                            wygf(wyi) = arr(27)
                            wykv(wyi) = arr(28)
                            wypv(wyi) = arr(29)
                        Case 6
                            wyk(wyi) = arr(18)
                            wyko(wyi) = arr(19)
                            wypo(wyi) = arr(20)
                            wygo(wyi) = arr(21)
                            wykt(wyi) = arr(22)
                            wypt(wyi) = arr(23)
                            wygt(wyi) = arr(24)
                            wyks(wyi) = arr(25)
                            wyps(wyi) = arr(26)
                            wygs(wyi) = arr(27)
                            wykf(wyi) = arr(28)
                            wypf(wyi) = arr(29)
                            wygf(wyi) = arr(30)
                            wykv(wyi) = arr(31)
                            wypv(wyi) = arr(32)
                            wygv(wyi) = arr(33)
                            wykx(wyi) = arr(34)
                            wypx(wyi) = arr(35)
                        Case 7
                            wyk(wyi) = arr(21)
                            wyko(wyi) = arr(22)
                            wypo(wyi) = arr(23)
                            wygo(wyi) = arr(24)
                            wykt(wyi) = arr(25)
                            wypt(wyi) = arr(26)
                            wygt(wyi) = arr(27)
                            wyks(wyi) = arr(28)
                            wyps(wyi) = arr(29)
                            wygs(wyi) = arr(30)
                            wykf(wyi) = arr(31)
                            wypf(wyi) = arr(32)
                            wygf(wyi) = arr(33)
                            wykv(wyi) = arr(34)
                            wypv(wyi) = arr(35)
                            wygv(wyi) = arr(36)
                            wykx(wyi) = arr(37)
                            wypx(wyi) = arr(38)
                            wygx(wyi) = arr(39)
                            wyke(wyi) = arr(40)
                            wype(wyi) = arr(41)
                        Case 8
                            wyk(wyi) = arr(24)
                            wyko(wyi) = arr(25)
                            wypo(wyi) = arr(26)
                            wygo(wyi) = arr(27)
                            wykt(wyi) = arr(28)
                            wypt(wyi) = arr(29)
                            wygt(wyi) = arr(30)
                            wyks(wyi) = arr(31)
                            wyps(wyi) = arr(32)
                            wygs(wyi) = arr(33)
                            wykf(wyi) = arr(34)
                            wypf(wyi) = arr(35)
                            wygf(wyi) = arr(36)
                            wykv(wyi) = arr(37)
                            wypv(wyi) = arr(38)
                            wygv(wyi) = arr(39)
                            wykx(wyi) = arr(40)
                            wypx(wyi) = arr(41)
                            wygx(wyi) = arr(42)
                            wyke(wyi) = arr(43)
                            wype(wyi) = arr(44)
                            wyge(wyi) = arr(45)
                            wykh(wyi) = arr(46)
                            wyph(wyi) = arr(47)
                        Case 9
                            wyk(wyi) = arr(27)
                            wyko(wyi) = arr(28)
                            wypo(wyi) = arr(29)
                            wygo(wyi) = arr(30)
                            wykt(wyi) = arr(31)
                            wypt(wyi) = arr(32)
                            wygt(wyi) = arr(33)
                            wyks(wyi) = arr(34)
                            wyps(wyi) = arr(35)
                            wygs(wyi) = arr(36)
                            wykf(wyi) = arr(37)
                            wypf(wyi) = arr(38)
                            wygf(wyi) = arr(39)
                            wykv(wyi) = arr(40)
                            wypv(wyi) = arr(41)
                            wygv(wyi) = arr(42)
                            wykx(wyi) = arr(43)
                            wypx(wyi) = arr(44)
                            wygx(wyi) = arr(45)
                            wyke(wyi) = arr(46)
                            wype(wyi) = arr(47)
                            wyge(wyi) = arr(48)
                            wykh(wyi) = arr(49)
                            wyph(wyi) = arr(50)
                            wygh(wyi) = arr(51)
                            wykn(wyi) = arr(52)
                            wypn(wyi) = arr(53)
                        Case 10
                            wyk(wyi) = arr(30)
                            wyko(wyi) = arr(31)
                            wypo(wyi) = arr(32)
                            wygo(wyi) = arr(33)
                            wykt(wyi) = arr(34)
                            wypt(wyi) = arr(35)
                            wygt(wyi) = arr(36)
                            wyks(wyi) = arr(37)
                            wyps(wyi) = arr(38)
                            wygs(wyi) = arr(39)
                            wykf(wyi) = arr(40)
                            wypf(wyi) = arr(41)
                            wygf(wyi) = arr(42)
                            wykv(wyi) = arr(43)
                            wypv(wyi) = arr(44)
                            wygv(wyi) = arr(45)
                            wykx(wyi) = arr(46)
                            wypx(wyi) = arr(47)
                            wygx(wyi) = arr(48)
                            wyke(wyi) = arr(49)
                            wype(wyi) = arr(50)
                            wyge(wyi) = arr(51)
                            wykh(wyi) = arr(52)
                            wyph(wyi) = arr(53)
                            wygh(wyi) = arr(54)
                            wykn(wyi) = arr(55)
                            wypn(wyi) = arr(56)
                            wygn(wyi) = arr(57)
                            wykz(wyi) = arr(58)
                            wypz(wyi) = arr(59)
                    End Select
                    ' Same fill-style break rule, applied to wyk.
                    If bDl = True Then
                        For i = 0 To wyi
                            For j = 0 To ddd
                                ' Same break rule as the fill files.
                                If wyk(i) > dlq(j) Then wyk(i) = wyk(i) - dlc(j)
                            Next
                            ' Same handling of negative values as the other slope files.
                            If wyk(i) < 0 Then
                                For j = 0 To ddd
                                    If Math.Abs(wyk(i)) > dlq(j) Then wyk(i) = Math.Abs(wyk(i)) - dlc(j)
                                    If Math.Abs(wyk(i)) > dlz(j) And Math.Abs(wyk(i)) <= dlq(j) Then wyk(i) = Math.Abs(wyk(i)) - dlc(j)
                                Next
                            End If
                        Next
                    End If
                End If
            End If
        Catch ex As Exception
            ' This is the last read. After it returns, every array loaded in this call holds the
            ' new project's values, and those whose file was missing keep their earlier contents.
            MsgBox("读取右幅挖方参数错误！", Title:="错误")
        End Try

    End Sub

End Module
