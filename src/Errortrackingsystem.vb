' Keeps per-conversion counts of attempts, failures, successes and handled errors in an Access
' (Jet) table, keyed by the from and to file pair, and posts those rows to a tracking site.
' Retrevingfromerrorfile, updating and insert read and write the table, and errortracking uses
' them to bump counters and record new errors. datesettings decides when a report is due and calls
' retrevingerrorfromtable, which hands each row to postingthecontent; a background SendData posts
' it and deletes the row once the reply holds "~". ConvertFrom, totypefile and indx are shared
' state that callers set before the methods that read them. Database and network errors are
' swallowed, so failures show only as empty or zero results.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.IO
Imports System.Net


Module Errortrackingsystem

    ''' <summary>
    ''' Each holds the last count written by errortracking, recomputed from the table before each
    ''' write, so these are not running totals.
    ''' </summary>
    Public attemptno As Integer = 0
    Public failureno As Integer = 0
    Public successno As Integer = 0
    ''' <summary>
    ''' ID of the row being posted; set by retrevingerrorfromtable, passed on by postingthecontent
    ''' and then cleared.
    ''' </summary>
    Public indx As String
    ''' <summary>
    ''' Column names of table_Errorlist, spliced into SQL text because OLE DB parameters can carry
    ''' values but not column names.
    ''' </summary>
    Public attempt As String = "Attempt"
    Public failure As String = "Failure"
    Public success As String = "Success"
    Public siteLink As String = ""
    Public exceptionerror As String = "Handlederror"
    Public sss As String = "run"
    Public value As String = ""

    ''' <summary>
    ''' The current from and to pair, read by inserthandlederror and retrevingthetable instead of
    ''' arguments.
    ''' </summary>
    Public totypefile As String
    Public ConvertFrom As String
    ''' <summary>
    ''' Grows by one query string on each retrevingthetable call.
    ''' </summary>
    Public Contenttopost As String
    ' The posting threads delete rows while the UI thread reads and updates, so each thread keeps its own.
    <ThreadStatic> Dim cn As OleDbConnection
    <ThreadStatic> Dim cmd As OleDbCommand
    <ThreadStatic> Dim dr As OleDbDataReader
    ''' <summary>
    ''' Table that SendData deletes acknowledged rows from.
    ''' </summary>
    Dim filename As String = "table_Errorlist"
    Dim sm As New SecurityManager
    ''' <summary>
    ''' Evaluated once when the module is first used, then sent with every post.
    ''' </summary>
    Dim serialNumbers As String = (sm.GetSerial)(0)
    Dim activationKey As String = My.Settings.convertact
    ''' <summary>
    ''' Hands Sendfirstuser's text to the thread started there.
    ''' </summary>
    Dim FirstTimeData As String = ""

    ''' <summary>
    ''' Returns column getvalue of the last row matching the pair (and the handled error when
    ''' goterror is given) as text, or "" when no row matches or anything fails. If from and tofile
    ''' are both "", both become "novalue", and being ByRef this changes the caller's variables too.
    ''' If only one is "", neither is replaced.
    ''' </summary>
    Public Function Retrevingfromerrorfile(ByVal getvalue As String, ByRef from As String, ByRef tofile As String, Optional ByVal goterror As String = "") As String
        Dim returnvalue As String = ""
        If from = "" And tofile = "" Then
            from = "novalue"
            tofile = "novalue"
        End If
        Try
            cn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & dramelorerrortracking & ";")
            cn.Open()
            Dim query As String
            ' With goterror, the query only finds a row already holding that exact error text,
            ' which errortracking and inserthandlederror use to avoid recording an error twice.
            If goterror = "" Then
                query = " select " & getvalue & " from table_Errorlist WHERE FromFile=? AND TOFile =?"
                cmd = New OleDbCommand(query, cn)
                ' If turns a Nothing argument into "", so the parameter always has a value.
                cmd.Parameters.AddWithValue("?", If(from, ""))
                cmd.Parameters.AddWithValue("?", If(tofile, ""))
            Else
                query = " select " & getvalue & " from table_Errorlist WHERE FromFile=? AND TOFile =? AND Handlederror =?"
                cmd = New OleDbCommand(query, cn)
                cmd.Parameters.AddWithValue("?", If(from, ""))
                cmd.Parameters.AddWithValue("?", If(tofile, ""))
                cmd.Parameters.AddWithValue("?", goterror)
            End If

            dr = cmd.ExecuteReader()

            ' Every matching row overwrites returnvalue, so the last one wins. A null cell cannot
            ' convert to String, and the resulting exception is caught, leaving the value from
            ' earlier rows or "".
            While dr.Read()
                returnvalue = dr(0)
            End While
        Catch ex As Exception

        End Try
        Try
            ' Cleanup has its own Try, so a failed query still reaches the Return with "", and a query
            ' that failed before any reader was made still closes the connection.
            If dr IsNot Nothing Then dr.Close()
            cn.Close()
        Catch ex As Exception

        End Try
        Return returnvalue
    End Function

    ''' <summary>
    ''' Sets one column on every row matching the pair. A pair with no row is left unchanged and no
    ''' error is raised, so insert must have created the row first.
    ''' </summary>
    Public Sub updating(ByVal updatingcoloum As String, ByVal updatingvalue As String, ByVal from As String, ByVal tofile As String)
        Dim rowsaffected As Integer
        Try
            cn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & dramelorerrortracking & ";")
            cn.Open()
            Dim query As String = " UPDATE table_Errorlist Set " & updatingcoloum & " = ? WHERE FromFile = ? AND ToFile = ?"


            cmd = New OleDbCommand(query, cn)
            ' Counts arrive here as strings through the implicit conversion of the String
            ' parameter.
            cmd.Parameters.AddWithValue("?", If(updatingvalue, ""))
            cmd.Parameters.AddWithValue("?", If(from, ""))
            cmd.Parameters.AddWithValue("?", If(tofile, ""))

            rowsaffected = cmd.ExecuteNonQuery()
        Catch ex As Exception

        End Try
        Try
            cn.Close()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Creates a row holding only the pair; the other columns take whatever defaults the table
    ''' defines.
    ''' </summary>
    Public Sub insert(ByVal fromtype As String, ByVal totype As String)
        Dim rowsaffected As Integer
        Try
            cn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & dramelorerrortracking & ";")
            cn.Open()
            Dim query As String = "insert into table_Errorlist(Fromfile,Tofile) values(?,?)"

            cmd = New OleDbCommand(query, cn)
            cmd.Parameters.AddWithValue("?", If(fromtype, ""))
            cmd.Parameters.AddWithValue("?", If(totype, ""))

            rowsaffected = cmd.ExecuteNonQuery()
        Catch ex As Exception

        End Try
        Try
            cn.Close()
        Catch ex As Exception

        End Try
    End Sub

    Public Sub inserthandlederror(ByVal handlederror As String, Optional ByVal fromcontent As String = "", Optional ByVal tocontent As String = "")
        Dim rowsaffected As Integer
        Dim returnvalue As String
        ' The duplicate check uses the shared ConvertFrom and totypefile, but the new row stores
        ' fromcontent and tocontent with spaces added, e.g. "pdf" and "doc" become " pdf" and "
        ' doc ".
        returnvalue = Retrevingfromerrorfile("ID", ConvertFrom, totypefile, handlederror)
        If returnvalue = "" Then
            ' Posted before the row is written, with whatever indx holds, which is "" after any
            ' earlier post.
            postingthecontent(Uri.EscapeDataString(handlederror))
            Try
                cn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & dramelorerrortracking & ";")
                cn.Open()
                Dim query As String = "insert into table_Errorlist(Handlederror,FromFile,ToFIle) values(? , ? , ?)"

                cmd = New OleDbCommand(query, cn)
                cmd.Parameters.AddWithValue("?", If(handlederror, ""))
                cmd.Parameters.AddWithValue("?", " " & fromcontent)
                cmd.Parameters.AddWithValue("?", " " & tocontent & " ")

                rowsaffected = cmd.ExecuteNonQuery()
            Catch ex As Exception

            End Try
            Try
                cn.Close()
            Catch ex As Exception

            End Try
        End If
    End Sub

    ''' <summary>
    ''' Reads only the first row of the current pair, expecting columns in the order ID, from, to,
    ''' attempt, failure, success, handled error. With no matching row, Read returns False, the
    ''' dr(0) access throws, and Contenttopost is left unchanged.
    ''' </summary>
    Public Sub retrevingthetable(ByVal tablename As String)
        Dim toFile As String
        Dim tfrom As String
        Dim returnvale As String
        Dim fail As Integer
        Dim passed As Integer
        Dim handledError As String
        Dim ampt As String
        Try
            cn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & dramelorerrortracking & ";")
            cn.Open()
            Dim query As String = " select * from " & tablename & " where FromFile = ? AND ToFIle = ?"
            cmd = New OleDbCommand(query, cn)
            cmd.Parameters.AddWithValue("?", If(ConvertFrom, ""))
            cmd.Parameters.AddWithValue("?", If(totypefile, ""))
            dr = cmd.ExecuteReader()
            dr.Read()
            returnvale = dr(0)
            tfrom = dr(1)
            toFile = dr(2)
            ampt = dr(3)
            fail = dr(4)
            passed = dr(5)
            handledError = dr(6)
            ' Values are joined without URL encoding, e.g. ID 3, pdf to doc, 2 attempts, 1 fail, 1
            ' pass gives "idx=3&frm=pdf&to=doc&ampt=2&fail=1&pass=1&excptn=" plus the error text.
            returnvale = "idx=" + returnvale + "&frm=" + tfrom + "&to=" + toFile + "&ampt=" + ampt + "&fail=" + fail.ToString() + "&pass=" + passed.ToString() + "&excptn=" + handledError
            Contenttopost = Contenttopost + returnvale
        Catch ex As Exception

        End Try
        Try
            If dr IsNot Nothing Then dr.Close()
            cn.Close()
        Catch ex As Exception

        End Try
    End Sub

    Public Sub postingthecontent(ByVal contenttobeposted As String)
        ' Fields are appended as query-string pairs, so contenttobeposted must already be in
        ' "name=value&..." form or be a bare error text, its values URL-encoded by the caller.
        contenttobeposted = contenttobeposted + "&version=" + VersionNo + Buildid + "&sn=" + serialNumbers + "&ak=" + activationKey
        ' The fields become the link's query string; nothing is sent in the request body.
        siteLink = errortrackingSitelink + contenttobeposted

        Dim request As WebRequest = WebRequest.Create(siteLink)
        Dim thread As New System.Threading.Thread(AddressOf SendData)
        ' The thread takes the UI culture, so any culture-dependent formatting there matches the
        ' UI thread.
        thread.CurrentUICulture = My.Application.UICulture
        ' The link and the row's index go with the thread, so a later post cannot change them.
        thread.Start(New String() {siteLink, indx})
        ' The index belongs to this post alone: a later post, such as a handled error, deletes no row.
        indx = ""
    End Sub

    ''' <summary>
    ''' Runs on its own thread per post. linkandindex is the two-string array from
    ''' postingthecontent: the link, then the row ID.
    ''' </summary>
    Public Sub SendData(ByVal linkandindex As Object)
        Dim getreceivedstring As String = ""
        Try
            ' Create the request.
            Dim request As WebRequest = WebRequest.Create(linkandindex(0))

            ' Set the Method to POST.
            request.Method = "POST"
            request.ContentType = "application/x-www-form-urlencoded"
            ' Send a request to the Internet resource and wait for
            ' the response.              
            ' Note: you can't use an HttpWebRequest directly. You 
            ' must let WebRequest create it for you.
            Dim dataStream As Stream = request.GetRequestStream()
            dataStream.Close()
            Dim response As WebResponse = request.GetResponse()

            ' Get the response stream.
            dataStream = response.GetResponseStream()

            ' Read the response into a Stream object.
            Dim reader As New StreamReader(dataStream)

            ' Read the contents.
            getreceivedstring = reader.ReadToEnd()
            ' Cleanup the streams and the response.
            reader.Close()
            dataStream.Close()
            response.Close()
            ' Only a reply containing "~" removes the row, so a row whose post failed or was not
            ' acknowledged stays for the next report.
            If InStr(1, getreceivedstring, "~") > 0 Then
                deletingtherecords(filename, linkandindex(1))
            End If
        Catch exception As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Called with a handled error to count a failure, and with checkforsuccess = "success" to
    ''' count a success; both can happen in one call. Each count is read, incremented and written
    ''' back for the pair's rows.
    ''' </summary>
    Public Sub errortracking(ByVal frmfile As String, ByVal tofle As String, Optional ByVal handleerror As String = "", Optional ByVal checkforsuccess As String = "")
        Try
            If handleerror <> "" Then
                Dim returnvalue As String
                returnvalue = Retrevingfromerrorfile("ID", frmfile, tofle, handleerror)
                ' Only an error not yet stored for the pair is written into the Handlederror
                ' column and posted; a repeated error just counts another failure.
                If returnvalue = "" Then
                    updating(exceptionerror, handleerror, frmfile, tofle)
                    postingthecontent(Uri.EscapeDataString(handleerror))
                    value = Retrevingfromerrorfile(failure, frmfile, tofle)
                    If value = "" Then
                        value = 0
                    End If
                    ' value is text, so the addition is numeric under late binding, e.g. a stored
                    ' "2" gives failureno 3, and "" first becomes 0 so failureno is 1.
                    failureno = value + 1
                    updating(failure, failureno, frmfile, tofle)
                Else
                    value = Retrevingfromerrorfile(failure, frmfile, tofle)
                    If value = "" Then
                        value = 0
                    End If
                    failureno = value + 1
                    updating(failure, failureno, frmfile, tofle)
                End If

            End If
            ' The match is exact and case-sensitive, so "Success" counts nothing.
            If checkforsuccess = "success" Then
                Dim checking
                checking = Retrevingfromerrorfile(success, frmfile, tofle)
                If checking = "" Then
                    checking = 0
                End If
                successno = checking + 1
                updating(success, successno, frmfile, tofle)
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Sums the Attempt column over every row of table_Errorlist and returns the total as text,
    ''' e.g. rows with 2 and 3 give "5". Any error ends the loop and keeps the sum so far, or 0.
    ''' </summary>
    Public Function retrievingthecount(ByVal tablename As String) As String
        Dim returnvalue As Integer = 0
        Try
            cn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & dramelorerrortracking & ";")
            cn.Open()
            Dim query As String = " select " & attempt & " from table_Errorlist"
            cmd = New OleDbCommand(query, cn)
            dr = cmd.ExecuteReader()
            While dr.Read()
                returnvalue += dr(0)
            End While
        Catch ex As Exception

        End Try
        Try
            If dr IsNot Nothing Then dr.Close()
            cn.Close()
        Catch ex As Exception

        End Try
        Return returnvalue
    End Function

    ''' <summary>
    ''' Sends every row of tablename as its own post, one thread each, while this reader stays open.
    ''' Rows are not removed here; each is deleted only when its post is acknowledged.
    ''' </summary>
    Public Sub retrevingerrorfromtable(ByVal tablename As String)
        Dim attempts As String
        Dim id As String
        Dim tfrom As String
        Dim toFile As String
        Dim fail As Integer
        Dim passed As Integer
        Dim handledError As String
        Dim contenttopost As String
        Dim query As String
        Try
            cn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & dramelorerrortracking & ";")
            cn.Open()
            query = " select * from " & tablename & " "
            cmd = New OleDbCommand(query, cn)
            dr = cmd.ExecuteReader()
            While dr.Read()

                id = dr(0)
                tfrom = dr(1)
                toFile = dr(2)
                attempts = dr(3)
                fail = dr(4)
                passed = dr(5)
                handledError = dr(6)
                ' Only from, to and the error text are URL-encoded; ID, attempts and the counts go
                ' in as they are.
                contenttopost = "idx=" + id + "&frm=" + Uri.EscapeDataString(tfrom) + "&to=" + Uri.EscapeDataString(toFile) + "&ampt=" + attempts + "&fail=" + fail.ToString() + "&pass=" + passed.ToString() + "&excptn=" + Uri.EscapeDataString(handledError)
                ' Must be set before postingthecontent, which passes it to the sending thread and
                ' then clears it.
                indx = id
                postingthecontent(contenttopost)

            End While
        Catch ex As Exception

        End Try
        Try
            If dr IsNot Nothing Then dr.Close()
            cn.Close()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Removes the single row whose ID equals idx, called from SendData after an acknowledgement.
    ''' </summary>
    Public Sub deletingtherecords(ByVal tablename As String, ByVal idx As String)
        Dim rowsaffected As Integer
        Try
            cn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & dramelorerrortracking & ";")
            cn.Open()
            Dim query As String = "DELETE FROM " + tablename + " WHERE ID = ?"

            cmd = New OleDbCommand(query, cn)
            cmd.Parameters.AddWithValue("?", If(idx, ""))

            rowsaffected = cmd.ExecuteNonQuery()

        Catch ex As Exception

        End Try
        Try
            cn.Close()
        Catch ex As Exception

        End Try
    End Sub

    Public Sub datesettings(Optional ByVal tablename As String = "")
        Dim today As Date = Now.Date
        ' The report is sent on the day stored in addeddate, or on the first later day the program
        ' runs, and then the next due day is five days on from that day. A day before the due day
        ' clears reportsent so that the next due day can send.
        If today >= My.Settings.addeddate Then
            If Not My.Settings.reportsent Then
                Errortrackingsystem.retrevingerrorfromtable(tablename)
                My.Settings.addeddate = today.AddDays(5)
                My.Settings.reportsent = True
                My.Settings.Save()
            End If
        Else
            My.Settings.reportsent = False
            My.Settings.Save()
        End If
    End Sub

    ''' <summary>
    ''' The text reaches the thread through FirstTimeData rather than a start argument, and is
    ''' appended to the link as it is, so it must already be a URL-encoded query string.
    ''' </summary>
    Public Sub Sendfirstuser(ByVal firstuser As String)
        FirstTimeData = firstuser
        Dim thread As New System.Threading.Thread(AddressOf Errortrackingsystem.sendFirstTimeData)
        thread.CurrentUICulture = My.Application.UICulture
        thread.Start()
    End Sub

    ''' <summary>
    ''' Posts the same way as SendData, but the reply is read and ignored and no row is touched; all
    ''' errors are dropped.
    ''' </summary>
    Public Sub sendFirstTimeData()
        Try
            Dim firstuser = errortrackingSitelink + FirstTimeData
            ' Create the request.
            Dim request As WebRequest = WebRequest.Create(firstuser)

            ' Set the Method to POST.
            request.Method = "POST"
            request.ContentType = "application/x-www-form-urlencoded"
            ' Send a request to the Internet resource and wait for
            ' the response.              
            ' Note: you can't use an HttpWebRequest directly. You 
            ' must let WebRequest create it for you.
            Dim dataStream As Stream = request.GetRequestStream()
            dataStream.Close()
            Dim response As WebResponse = request.GetResponse()

            ' Get the response stream.
            dataStream = response.GetResponseStream()

            ' Read the response into a Stream object.
            Dim reader As New StreamReader(dataStream)

            ' Read the contents.
            Dim getreceivedstring = reader.ReadToEnd()
            ' Cleanup the streams and the response.
            reader.Close()
            dataStream.Close()
            response.Close()
        Catch ex As Exception

        End Try
    End Sub

End Module
