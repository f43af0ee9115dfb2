' Paints forms with gradient fills, gates button clicks, writes audit rows and hands out unique
' numeric ids from seed tables. Each seed function inserts a row into its own identity table and
' reads back @@IDENTITY on the same OleDb connection. It then deletes the row one below, so
' callers get increasing numbers while each table keeps only its newest rows. audit takes its
' record key from GetNewSeed before inserting, so both run on myMain's OleDb connection.
' ComboBoxItems instead reads through the ADODB connection and returns one column's values as
' strings.
Option Explicit On
Imports System.Math
Imports Microsoft.DirectX
Imports Microsoft.DirectX.Direct3D
Imports System.Drawing.Imaging
Imports DevExpress.XtraScheduler
Imports System.Net.Mail
Imports ADODB
Imports System.Data.OleDb

Partial Module s3GBCode

    ''' <summary>
    ''' Walks the control tree recursively and does nothing at all when bRemote is set. Splitters
    ''' and Forms are always painted; PictureBoxes, TabPages, Panels and SplitterPanels are painted
    ''' only when their BackColor is not Transparent. Only container kinds are descended into, so
    ''' controls nested in a PictureBox are never visited. myForm is untyped, so every member call
    ''' is late-bound and any object with a Controls collection is accepted.
    ''' </summary>
    Sub Skin(ByRef myForm)
        Dim i As Integer

        If Not bRemote Then
            For i = 0 To myForm.Controls.Count - 1
                If TypeOf myForm.Controls(i) Is Splitter Then
                    GradFillSpl(myForm.Controls(i))

                End If

                If TypeOf myForm.Controls(i) Is PictureBox Then
                    If myForm.Controls(i).BackColor.Equals(Color.Transparent) Then
                    Else
                        GradFillPict(myForm.Controls(i))

                    End If

                End If

                ' TabPage derives from Panel, so a TabPage also matches the Panel test below: it
                ' gets GradFillPan after GradFillTab and its children are skinned twice.
                If TypeOf myForm.Controls(i) Is TabPage Then
                    If myForm.Controls(i).BackColor.Equals(Color.Transparent) Then
                    Else
                        GradFillTab(myForm.Controls(i))

                    End If

                    Skin(myForm.Controls(i))

                End If

                If TypeOf myForm.Controls(i) Is Panel Then
                    If myForm.Controls(i).BackColor.Equals(Color.Transparent) Then
                    Else
                        GradFillPan(myForm.Controls(i))

                    End If

                    Skin(myForm.Controls(i))

                End If


                If TypeOf myForm.Controls(i) Is TabControl Then
                    Skin(myForm.Controls(i))

                End If

                If TypeOf myForm.Controls(i) Is SplitContainer Then
                    Skin(myForm.Controls(i))

                End If

                ' SplitterPanel also derives from Panel, so it has already been through the Panel
                ' branch; here it is filled again by GradFillSplitPan and recursed into a second
                ' time.
                If TypeOf myForm.Controls(i) Is SplitterPanel Then
                    If myForm.Controls(i).BackColor.Equals(Color.Transparent) Then
                    Else
                        GradFillSplitPan(myForm.Controls(i))

                    End If

                    Skin(myForm.Controls(i))

                End If

                If TypeOf myForm.Controls(i) Is Form Then
                    GradFillForm(myForm.Controls(i))

                    Skin(myForm.Controls(i))

                End If
            Next
        End If



    End Sub

    ''' <summary>
    ''' Returns True for every button, form and level; none of the arguments is read.
    ''' </summary>
    Function fCheckButton(ByRef bButton As Button, ByRef fForm As Form, ByRef iUserLevel As Integer) As Boolean
        ' Function TO CHECK USER LEVEL ACCESS

        Return True

    End Function

    ''' <summary>
    ''' With fCheckButton returning True for every input, this returns True and the Else branch with
    ''' the denial message is not reached.
    ''' </summary>
    Function SecureClick(ByRef bButton As Button, ByRef fForm As Form, ByRef iUserLevel As Integer) As Boolean

        If fCheckButton(bButton, fForm, iUserLevel) = True Then
            Return True
        Else
            cMsgBox("Ok", "Cancel", "I am sorry you do not have access.", "Access Error", False, False)
            Return False

        End If

    End Function

    ''' <summary>
    ''' Adds one agCRMAudit row keyed by a fresh GetNewSeed value and stamped with the database
    ''' server's getDate() time, not the client clock. GetNewSeed runs while the SQL is built,
    ''' outside the Try, so a seed failure propagates to the caller while an insert failure only
    ''' shows a message.
    ''' </summary>
    Sub audit(ByVal userID As Integer, ByVal tablename As String, ByVal action As String, ByVal recordID As Integer, ByVal myMain As frmBellerophon)
        'Insert Audit Table Record
        Dim sSQL As String
        Dim oCMD As OleDbCommand

        sSQL = "insert into agCRMAudit(sysCRMAudit, userID, tableName, [action], recordID, [when]) "
        ' The seed, userID and recordID are inlined as numbers; only the two text values go
        ' through placeholders. OleDb binds ? markers by position, not by name, so the
        ' AddWithValue calls must stay in the order tableName then action.
        sSQL = sSQL & "values (" & GetNewSeed(myMain) & ", " & userID & ", ?, ?, " & recordID & ", getDate())"

        oCMD = New OleDbCommand

        oCMD.Connection = myMain.myOleConnection
        oCMD.CommandText = sSQL
        ' If() turns a Nothing argument into an empty string, because a parameter whose value is
        ' Nothing counts as not supplied when the command runs.
        oCMD.Parameters.AddWithValue("tableName", If(tablename, ""))
        oCMD.Parameters.AddWithValue("action", If(action, ""))

        Try
            oCMD.ExecuteScalar()
        Catch ex As Exception
            cMsgBoxOK("OK", "Error updating audit table.", "Error", True, True)
        End Try

    End Sub

    ''' <summary>
    ''' myTrans is the transaction pending on myMain's OleDb connection, where a caller holds one.
    ''' </summary>
    Function GetNewSeed(ByRef myMain As frmBellerophon, Optional ByVal myTrans As OleDbTransaction = Nothing) As Long
        Dim myCMD As OleDbCommand
        Dim tmpSeed As Integer = 0
        Dim sSQL As String
        Dim myCmd2 As OleDbCommand
        Dim bdate As String
        Dim btime As String

        ' btime is the current time of day attached to a fixed date and bdate is today's date,
        ' both stored as text literals in the seed row.
        btime = Format(Now, "01/01/1901 HH:mm:ss")
        bdate = Format(Now, "MM/dd/yyyy")

        ' Insert and identity read go in one batch, so ExecuteScalar returns this insert's
        ' @@IDENTITY. The SELECT yields one row per remaining table row, all with the same session
        ' value, and only the first is taken.
        sSQL = "INSERT INTO s3Seed (sIDDate,sIDTime) VALUES ('" & bdate & "','" & btime & "');SELECT @@IDENTITY from s3Seed"
        myCMD = New OleDbCommand(sSQL, myMain.myOleConnection)
        ' A command on a connection with a pending transaction must carry that transaction, so
        ' callers inside one must pass myTrans; with Nothing both commands run outside any
        ' transaction.
        myCMD.Transaction = myTrans

        tmpSeed = myCMD.ExecuteScalar

        ' Removes only the row just below the new one: new seed 1042 deletes row 1041, keeping the
        ' table small. If that row is already gone the delete affects nothing and raises no error.
        sSQL = "DELETE FROM s3Seed where sSeed=" & (tmpSeed - 1).ToString
        myCmd2 = New OleDbCommand(sSQL, myMain.myOleConnection)
        myCmd2.Transaction = myTrans
        myCmd2.ExecuteScalar()

        Return tmpSeed
    End Function

    Function GetNewSOSeed(ByRef myMain As frmBellerophon) As Long
        Dim myCMD As OleDbCommand
        Dim myCmd1 As OleDbCommand
        Dim myCmd2 As OleDbCommand
        Dim tmpSeed As Integer = 0
        Dim sSQL As String
        Dim bdate As String
        Dim btime As String


        btime = Format(Now, "01/01/1901 HH:mm:ss")
        bdate = Format(Now, "MM/dd/yyyy")

        ' Same scheme as GetNewSeed on s3SOSeed, but the insert and the @@IDENTITY read are two
        ' commands. @@IDENTITY is session-scoped, so the read still returns this insert's value as
        ' long as both run on the same connection. There is no transaction parameter, and any
        ' error propagates.
        sSQL = "INSERT INTO s3SOSeed (sIDDate,sIDTime) VALUES ('" & bdate & "','" & btime & "')"
        myCMD = New OleDbCommand(sSQL, myMain.myOleConnection)
        myCmd1 = New OleDbCommand("SELECT @@IDENTITY from s3SOSeed", myMain.myOleConnection)

        myCMD.ExecuteScalar()
        tmpSeed = myCmd1.ExecuteScalar

        sSQL = "DELETE FROM s3SOSeed where sSeed=" & (tmpSeed - 1).ToString
        myCmd2 = New OleDbCommand(sSQL, myMain.myOleConnection)
        myCmd2.ExecuteScalar()

        Return tmpSeed
    End Function

    Function GetNewBatchSeed(ByRef myMain As frmBellerophon) As Long
        Dim myCMD As OleDbCommand
        Dim myCmd1 As OleDbCommand
        Dim myCmd2 As OleDbCommand
        Dim tmpSeed As Long
        Dim sSQL As String
        Dim bdate As String
        Dim btime As String

        btime = Format(Now, "01/01/1901 HH:mm:ss")
        bdate = Format(Now, "MM/dd/yyyy")

        ' Same insert, read and trim on s3BATCHSEED, with tmpSeed held as Long. Only the delete is
        ' guarded, so a failed trim is ignored while a failed insert or read still propagates.
        sSQL = "INSERT INTO s3BATCHSEED (bIDDate,bIDTime) VALUES ('" & bdate & "','" & btime & "')"
        myCMD = New OleDbCommand(sSQL, myMain.myOleConnection)
        myCmd1 = New OleDbCommand("SELECT @@IDENTITY from s3BATCHSEED", myMain.myOleConnection)

        myCMD.ExecuteScalar()
        tmpSeed = myCmd1.ExecuteScalar

        sSQL = "DELETE FROM s3BATCHSEED where bSEED=" & (tmpSeed - 1).ToString
        myCmd2 = New OleDbCommand(sSQL, myMain.myOleConnection)
        Try
            myCmd2.ExecuteScalar()
        Catch ex As Exception

        End Try
        Return tmpSeed
    End Function


    Function GetNewCode(ByRef myMain As frmBellerophon) As String
        Dim myCMD As OleDbCommand
        Dim myCmd1 As OleDbCommand
        Dim myCmd2 As OleDbCommand
        Dim tmpMGSeed As Integer = 0
        Dim sSQL As String
        Dim bdate As String
        Dim btime As String

        btime = Format(Now, "01/01/1901 HH:mm:ss")
        bdate = Format(Now, "MM/dd/yyyy")

        ' The number comes from its own s3MGSEED table, so MG codes count independently of the
        ' other seeds.
        sSQL = "INSERT INTO s3MGSEED (mIDDate,mIDTime) VALUES ('" & bdate & "','" & btime & "')"
        myCMD = New OleDbCommand(sSQL, myMain.myOleConnection)
        myCmd1 = New OleDbCommand("SELECT @@IDENTITY from s3MGSEED", myMain.myOleConnection)

        myCMD.ExecuteScalar()
        tmpMGSeed = myCmd1.ExecuteScalar

        sSQL = "DELETE FROM s3MGSEED where mgSEED=" & (tmpMGSeed - 1).ToString
        myCmd2 = New OleDbCommand(sSQL, myMain.myOleConnection)
        myCmd2.ExecuteScalar()

        ' Pads to at least six digits: seed 42 gives MG000042, while seed 1234567 is not truncated
        ' and gives MG1234567.
        Return "MG" & Trim(Format(tmpMGSeed, "000000"))
    End Function

    Public Function ComboBoxItems(ByVal strSQL As String, ByVal fld1 As String, ByRef myMain As frmBellerophon) As Object()
        Dim i As Integer
        ' The ComboBox is never shown; its Items collection only serves as a growable list for the
        ' values read.
        Dim cboTmp As New ComboBox
        Dim ObjArray() As Object
        Dim rs As New ADODB.Recordset

        ' Any error, including MoveFirst on an empty result, ends the read silently, and the
        ' values gathered so far are still returned.
        Try
            rs.Open(strSQL, myMain.myConnection, ADODB.CursorTypeEnum.adOpenDynamic)
            rs.MoveFirst()
            Do While rs.EOF() = False
                ' Each value goes through ToString, so a NULL field becomes an empty-string entry.
                cboTmp.Items.Add((rs(fld1).Value.ToString))
                rs.MoveNext()
            Loop
        Catch ex As Exception
        Finally
            ' State is a bit mask, so the open flag is tested with And; the recordset is closed
            ' only if Open succeeded.
            If (rs.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rs.Close()
        End Try

        ' With no items this is ReDim ObjArray(-1), giving a zero-length array rather than
        ' Nothing.
        ReDim ObjArray(cboTmp.Items.Count - 1)

        For i = 0 To cboTmp.Items.Count - 1
            ObjArray(i) = cboTmp.Items(i).ToString
        Next

        Return ObjArray

    End Function

End Module
