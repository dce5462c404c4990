' Drives the setup screen: Reset asks for confirmation, rebuilds the local database through
' SQLCEData and fills the post list; picking a post fills the name list, picking a name shows the
' Init button, and Init runs ReplDb and stores the chosen employee ID before closing. Controls
' appear step by step, and two flags keep the list handlers idle until their data is bound.
Partial Public Class InitForm

    Public Sub New()
        MyBase.New()

        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

        'InitializeComponent() 呼び出しの後で初期化を追加してください。

    End Sub

    ''' <summary>
    ''' Becomes True only after the post list is bound in cmdReset_Click; until then post selection
    ''' changes load nothing.
    ''' </summary>
    Private InitPost As Boolean = False
    ''' <summary>
    ''' Set only after a name list is bound, so the SelectedIndexChanged raised by that first
    ''' binding does not reveal the Init button.
    ''' </summary>
    Private InitName As Boolean = False

    Private Sub cmdInit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdInit.Click
        '初期化処理を行う
        ProgressBar2.Show()
        ProgressBar2.Value = 1
        Dim SQLCEDB As New SQLCEData
        SQLCEDB.ReplDb()
        ProgressBar2.Value = 2
        ' SelectedValue holds EmployeeID because of the ValueMember set when names are bound, and
        ' the button only appears after a name list exists.
        SQLCEDB.SetEmployee(CInt(lstName.SelectedValue))
        ProgressBar2.Value = 3
        Me.Close()
    End Sub

    Private Sub InitForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

    Private Sub lstPost_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstPost.SelectedIndexChanged

        If InitPost Then
            Try

                Dim Members As New EmployeeManager
                ' Text is the displayed post, and the post list uses Post as both display and
                ' value member, so it matches the column queried.
                Dim Employees As DataTable = Members.GetEmployeeList(lstPost.Text)
                lstName.DisplayMember = "Name"
                lstName.ValueMember = "EmployeeID"
                lstName.DataSource = Employees
            Catch ex As Exception
                MessageBox.Show(ex.ToString())
            End Try
            InitName = True
            lstName.Visible = True
            lblName.Visible = True
        End If
    End Sub

    Private Sub lstName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstName.SelectedIndexChanged
        If InitName Then
            cmdInit.Visible = True
        End If
    End Sub

    Private Sub cmdReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReset.Click
        'ローカルを全削除して、RDAからコピー、バックグラウンド同期状態を初期化
        Dim ans As DialogResult = MessageBox.Show( _
             "同期していないデータは全て失われます", "確認", _
             MessageBoxButtons.OKCancel, MessageBoxIcon.Asterisk, _
             MessageBoxDefaultButton.Button2)
        If ans = DialogResult.OK Then
            ProgressBar1.Value = 0
            ProgressBar1.Show()
            Dim SQLCEDB As New SQLCEData
            Try
                ProgressBar1.Value = 1
                SQLCEDB.RDAInitDB()
                ProgressBar1.Value = 2
                SQLCEDB.RDAPullDB()
                ProgressBar1.Value = 3
                SQLCEDB.CreateStateTable()
                ProgressBar1.Value = 4
                ProgressBar1.Hide()
                Dim Members As New EmployeeManager
                ' On failure GetPostList has already reported the error and returns Nothing, which
                ' is bound as is.
                Dim PostList As DataTable = Members.GetPostList
                lstPost.DisplayMember = "Post"
                lstPost.ValueMember = "Post"
                lstPost.DataSource = PostList
                ' Set only after binding, so any SelectedIndexChanged raised by the binding itself
                ' does not load names. The names of the department that binding selects are
                ' loaded here, and later ones on each department change.
                InitPost = True
                lstPost_SelectedIndexChanged(lstPost, EventArgs.Empty)

            Catch ex As Exception
                MessageBox.Show(ex.ToString())
                Return
            End Try
            ' Runs only when the reset succeeded; after a failure the reset button stays for
            ' another try.
            ShowSelectEmployee()
        End If
    End Sub

    Private Sub ShowSelectEmployee()
        cmdReset.Visible = False
        Label1.Visible = True
        lblPost.Visible = True
        lstPost.Visible = True
    End Sub
End Class
