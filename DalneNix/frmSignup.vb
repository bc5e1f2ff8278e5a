Imports DalneNix.modDalneNix
''' <summary>
''' Registers a new user: it collects the details, checks whether the chosen ID is free, and inserts
''' one user row. On load every field is cleared and the nation is set from the UI culture. When
''' uIDX is set, the fields are filled from the matching record. When the ID box loses focus, the
''' code checks the ID's length and then counts rows with the same ID. OK builds an INSERT from
''' getSS-wrapped values and runs it on DB.IDX. DBClose runs after each database step. getSex and
''' setSex convert between the combo text and the stored sex value.
''' </summary>
Public Class frmSignup
    ''' <summary>
    ''' Must be assigned before Load runs; empty means a blank signup, otherwise it keys the prefill
    ''' query and lets a double-click unlock the password box.
    ''' </summary>
    Public uIDX As String
    Private Sub frmUserEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cobSex.SelectedIndex = 0
        dtpBirthday.Value = Now
        txtID.Text = ""
        txtPassword.Text = ""
        txtName.Text = ""
        txtNickName.Text = ""
        txtHP.Text = ""
        txtEmail.Text = ""
        txtHomepage.Text = ""
        txtTel.Text = ""
        txtFax.Text = ""
        txtAddress.Text = ""
        txtRemark.Text = ""
        txtNation.Text = System.Globalization.CultureInfo.CurrentUICulture.EnglishName

        ' A new signup stops here, so the remaining steps only prefill an existing record.
        If uIDX = "" Then Exit Sub

        Dim tSQL As String

        tSQL = "SELECT * FROM bms_user WHERE IDX = " & getSS(uIDX)
        If RsSet(tSQL, DB.IDX) Then
            Call RsRead(DB.IDX)
            txtID.Text = RsToString("id", DB.IDX)
            ' The stored password is never shown; the box stays empty even when editing.
            txtPassword.Text = ""
            txtName.Text = RsToString("name", DB.IDX)
            ' The sex column goes through CBool, so its text must convert to a Boolean; for
            ' example "True" selects 남성.
            cobSex.Text = setSex(CBool(RsToString("sex", DB.IDX)))
            txtNickName.Text = RsToString("Nickname", DB.IDX)
            dtpBirthday.Value = getDate(RsToString("birthday", DB.IDX))
            txtHP.Text = RsToString("Hp", DB.IDX)
            txtEmail.Text = RsToString("Email", DB.IDX)
            txtHomepage.Text = RsToString("homepage", DB.IDX)
            txtTel.Text = RsToString("HomeTel", DB.IDX)
            txtFax.Text = RsToString("HomeFax", DB.IDX)
            txtAddress.Text = RsToString("HomeAddress", DB.IDX)
            txtRemark.Text = RsToString("Remark", DB.IDX)
        End If
        ' The recordset is closed whether or not the query found a row.
        RsClose(DB.IDX)

    End Sub

    Private Sub frmNote_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' Fades the window out over 500 ms, except during program shutdown.
        If Not ProgramShutDown Then AnimateWindow(Me.Handle.ToInt32, 500, AW_HIDE + AW_BLEND)
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        ' A fresh key for the new row, made by getIDX with the "UR" prefix.
        Dim nnIDX As String = getIDX("UR")

        Dim tSQL As String
        tSQL = "INSERT INTO DalnenixUser (IDX, ID, Password, UserLevel, Name, NickName, SEX, EMail, HP, Tel, Fax, Nation, Address, Birthday, HomePage, Remark, UserMsg, CreateDate) VALUES "
        tSQL = tSQL & " ( "
        tSQL = tSQL & getSS(nnIDX) & ", " + vbCrLf
        tSQL = tSQL & getSS(txtID.Text) & ", " + vbCrLf
        tSQL = tSQL & getSS(getPassword(txtPassword.Text)) & ", " + vbCrLf
        ' Every signup is stored with UserLevel 1.
        tSQL = tSQL & "1, " + vbCrLf
        tSQL = tSQL & getSS(txtName.Text) & ", " + vbCrLf
        tSQL = tSQL & getSS(txtNickName.Text) & ", " + vbCrLf
        ' getSex returns 0 when the combo text matches neither option, the same as 여성.
        tSQL = tSQL & getSS(getSex(cobSex.Text)) & ", " + vbCrLf
        tSQL = tSQL & getSS(txtEmail.Text) & ", " + vbCrLf
        tSQL = tSQL & getSS(txtHP.Text) & ", " + vbCrLf
        tSQL = tSQL & getSS(txtTel.Text) & ", " + vbCrLf
        tSQL = tSQL & getSS(txtFax.Text) & ", " + vbCrLf
        tSQL = tSQL & getSS(txtNation.Text) & ", " + vbCrLf
        tSQL = tSQL & getSS(txtAddress.Text) & ", " + vbCrLf
        tSQL = tSQL & getSS(Format(dtpBirthday.Value, "yyyyMMdd")) & ", " + vbCrLf
        tSQL = tSQL & getSS(txtHomepage.Text) & ", " + vbCrLf
        tSQL = tSQL & getSS(txtRemark.Text) & ", " + vbCrLf
        ' UserMsg starts as the pending-approval text "승인대기중...".
        tSQL = tSQL & getSS("승인대기중...") & ", " + vbCrLf
        ' Left unquoted, so the database evaluates getDate() and stamps its own time.
        tSQL = tSQL & "getDate() " + vbCrLf
        tSQL = tSQL & " ) "
        If DBOn(DB.IDX) Then
            If ExecQuery(tSQL, DB.IDX) > 0 Then
                MsgBox("가입 신청되었습니다.", MsgBoxStyle.Information, "신청완료")
                ' The connection is closed before the form closes; the DBClose at the end of the
                ' method also runs on every path.
                DBClose()   '강제 종료.
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            Else
                MsgBox("가입 신청에 실패하였습니다.", MsgBoxStyle.Exclamation, "신청실패")
            End If
        Else
            MsgBox("서버에 연결하지 못하였습니다.", MsgBoxStyle.Exclamation, "서버연결실패")
        End If
        DBClose()   '강제 종료.
    End Sub

    Private Sub txtUPassword_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPassword.DoubleClick
        ' Only an existing user (uIDX set) with a read-only box can unlock the password.
        If Not uIDX = "" And txtPassword.ReadOnly Then
            txtPassword.ReadOnly = False
        End If
    End Sub

    Public Function getSex(ByVal sex As String) As Integer
        Select Case sex
            Case "남성" : getSex = 1
            Case "여성" : getSex = 0
        End Select
    End Function

    ''' <summary>
    ''' False gives 여성 and True gives 남성.
    ''' </summary>
    Public Function setSex(ByVal sexN As Boolean) As String
        setSex = "남성"
        If sexN = False Then
            setSex = "여성"
        Else
            If sexN = True Then
                setSex = "남성"
            End If
        End If
    End Function

    Private Sub btnCancle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancle.Click
        Me.Close()
    End Sub

    Private Sub txtID_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtID.LostFocus
        Dim rsCnt As Integer
        ' IDs shorter than 4 characters keep focus in the box without a query; for example "abc"
        ' shows the length message.
        If txtID.TextLength < 4 Then
            labIDMsg.Text = "글자수가 4자 이상이여야 합니다."
            labIDMsg.Visible = True
            txtID.SelectAll()
            txtID.Focus()
            Exit Sub
        End If

        If DBOn(DB.IDX) Then
            Dim tSQL As String = "SELECT Count(ID) as cnt FROM DalneNixUser " & _
                                "WHERE ID=" & getSS(txtID.Text)
            If RsSet(tSQL, DB.IDX) Then
                Call RsRead(DB.IDX)
                ' The count is read from column 0; any value above 0 means the ID is taken and
                ' focus returns to the box, while 0 hides the message and moves to the password.
                rsCnt = CInt(RsToString(0, DB.IDX))
                If rsCnt > 0 Then
                    labIDMsg.Text = "이미 사용중인 아이디 입니다."
                    labIDMsg.Visible = True
                    txtID.SelectAll()
                    txtID.Focus()
                Else
                    labIDMsg.Visible = False
                    txtPassword.Focus()
                End If
            End If
        Else
            MsgBox("서버에 연결하지 못하였습니다.", MsgBoxStyle.Exclamation, "서버연결실패")
        End If
        DBClose()
    End Sub
End Class
