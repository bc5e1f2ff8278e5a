Imports System.Data.Odbc
Imports System.Reflection
Imports DalneNix

''' <summary>
''' The sign-up form (Settings → 신규가입) against the PostgreSQL database that .ci/run prepares and names in
''' DALNENIX_TEST_DB (README, "Sign-up database"), reached as the client does: Setup.cnf's DatabaseType odbc.
''' </summary>
<TestFixture>
Public Class SignupTests
    Private ConnectString As String

    <SetUp>
    Public Sub SetUp()
        ConnectString = Environment.GetEnvironmentVariable("DALNENIX_TEST_DB")
        DalnenixConfig.DatabaseType = "odbc"
        DalnenixConfig.DatabaseConnectString = ConnectString
    End Sub

    Private Sub NeedDatabase()
        If ConnectString = "" Then Assert.Ignore("DALNENIX_TEST_DB names no database (README, Sign-up database)")
    End Sub

    ' The form as the settings window opens it, with an ID typed in.
    Private Shared Function OpenSignup(ID As String) As frmSignup
        Dim f As New frmSignup
        f.Show()
        f.txtID.Text = ID
        Return f
    End Function

    Private Shared Sub IDLosesFocus(f As frmSignup)
        GetType(frmSignup).GetMethod("txtID_LostFocus", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {f.txtID, EventArgs.Empty})
    End Sub

    Private Shared Function NewID() As String
        Return "t" & System.Guid.NewGuid.ToString("N").Substring(0, 15)
    End Function

    Private Function Query(SQL As String, ParamArray Values() As Object) As Object
        Using c As New OdbcConnection(ConnectString), Cmd As New OdbcCommand(SQL, c)
            c.Open()
            For Each v In Values
                Cmd.Parameters.AddWithValue("p" & Cmd.Parameters.Count, v)
            Next
            Return Cmd.ExecuteScalar()
        End Using
    End Function

    <Test>
    Public Sub OkStoresTheAccount()
        NeedDatabase()
        Dim ID As String = NewID()
        Using f As frmSignup = OpenSignup(ID)
            f.txtPassword.Text = "secret"
            f.txtName.Text = "O'Neil 홍길동"
            Assert.AreEqual("가입 신청되었습니다.", Answer(AddressOf f.btnOk.PerformClick))
            Assert.AreEqual(DialogResult.OK, f.DialogResult)
        End Using
        Assert.AreEqual("O'Neil 홍길동", Query("SELECT name FROM dalnenixuser WHERE id = ?", ID))
        Assert.AreEqual("승인대기중...", Query("SELECT usermsg FROM dalnenixuser WHERE id = ?", ID))
        Assert.AreEqual(1, Query("SELECT sex FROM dalnenixuser WHERE id = ?", ID))
    End Sub

    ' A taken ID is named beside the field; a free one clears the message; OK with a taken ID is refused by the database.
    <Test>
    Public Sub TakenIDIsRefused()
        NeedDatabase()
        Dim ID As String = NewID()
        Query("INSERT INTO dalnenixuser (idx, id) VALUES (?, ?)", "X" & ID, ID)
        Using f As frmSignup = OpenSignup(ID)
            IDLosesFocus(f)
            Assert.AreEqual("이미 사용중인 아이디 입니다.", f.labIDMsg.Text)
            Assert.IsTrue(f.labIDMsg.Visible)
            Assert.AreEqual("가입 신청에 실패하였습니다.", Answer(AddressOf f.btnOk.PerformClick))
            f.txtID.Text = NewID()
            IDLosesFocus(f)
            Assert.IsFalse(f.labIDMsg.Visible)
        End Using
    End Sub

    <Test>
    Public Sub ShortIDAsksForFourCharacters()
        Using f As frmSignup = OpenSignup("abc")
            IDLosesFocus(f)
            Assert.AreEqual("글자수가 4자 이상이여야 합니다.", f.labIDMsg.Text)
            Assert.IsTrue(f.labIDMsg.Visible)
        End Using
    End Sub
End Class
