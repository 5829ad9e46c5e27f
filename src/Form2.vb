' Loading lists five carrier names and fills TextBox1 and Label2 from the WMI modem query; picking
' a name puts a fixed number in TextBox2. Button1 writes both text boxes to MODEM.TXT, replacing
' the file, and closes the form.
Imports System.Data.SqlClient
Imports mCoreLib.AppData
Imports System.IO
Imports System.Management
Public Class Form2

    Private Sub Form2_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ListBox1.Items.Add("TIM")
        ListBox1.Items.Add("Vodafone")
        ListBox1.Items.Add("Tre")
        ListBox1.Items.Add("Wind")
        ListBox1.Items.Add("iliad")
        ElencaModem()
    End Sub

    Private Sub ListBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox1.SelectedIndexChanged

        ' Matches on the list's visible text, so a name outside the five cases leaves Label1 and
        ' TextBox2 unchanged.
        Select Case ListBox1.Text
            Case "TIM"
                Label1.Text = ListBox1.Text
                TextBox2.Text = "+393359609600"
            Case "Vodafone"
                Label1.Text = ListBox1.Text
                TextBox2.Text = "+393492000200"
            Case "Tre"
                Label1.Text = ListBox1.Text
                TextBox2.Text = "+393916263333"
            Case "Wind"
                Label1.Text = ListBox1.Text
                TextBox2.Text = "+393205858500"
            Case "iliad"
                Label1.Text = ListBox1.Text
                TextBox2.Text = "+393519999600"
        End Select
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        ' The writer below opens in append mode, so deleting first makes each save replace the two
        ' lines instead of adding to them.
        If File.Exists("C:\DravoNex\MODEM.TXT") Then
            Kill("C:\DravoNex\MODEM.TXT")
        End If
        Dim sw As System.IO.StreamWriter
        sw = My.Computer.FileSystem.OpenTextFileWriter("C:\DravoNex\MODEM.TXT", True)
        sw.WriteLine(TextBox1.Text)
        sw.WriteLine(TextBox2.Text)
        sw.Close()
        Me.Close()
    End Sub

    Public Sub ElencaModem()


        Try
            Dim query As ManagementObjectSearcher = New _
                   ManagementObjectSearcher("SELECT * FROM Win32_POTSModem")
            ' With several modems, each pass overwrites the fields, so the last one returned wins;
            ' with none, the fields keep their prior values.
            For Each modem As ManagementObject In query.Get()

                TextBox1.Text = CStr(modem("AttachedTo"))

                Label2.Text = CStr(modem("Name"))
            Next

        Catch ex As Exception
            ' A WMI failure is only reported, and the form still opens.
            MsgBox(ex.Message & Environment.NewLine & ex.StackTrace)
        End Try

    End Sub
    Public Function App_Path() As String
        App_Path = System.AppDomain.CurrentDomain.BaseDirectory
    End Function
End Class
