Imports System.IO
Imports System.Windows.Forms
Imports Xunit

' One class: the tests share the current folder and WMI_OBJECTS.
Public Class Form2Tests

    ''' <summary>
    ''' xUnit builds a new instance for each test, so this runs before every test. It clears the
    ''' variable so the searcher finds no instances. Otherwise a path left by an earlier test, whose
    ''' file is already deleted, would make the read throw.
    ''' </summary>
    Public Sub New()
        Environment.SetEnvironmentVariable("WMI_OBJECTS", Nothing)
    End Sub

    ''' <summary>
    ''' Show raises the form's Load event, so whatever Load fills in is there before the test reads
    ''' any control.
    ''' </summary>
    Private Shared Function Open() As Form2
        Dim f As New Form2()
        f.Show()
        Return f
    End Function

    <Fact>
    Public Sub OpeningListsTheCarriersAndKeepsTheDefaultsWithNoModem()
        Using f = Open()
            Dim items = CType(f.Controls("ListBox1"), ListBox).Items.Cast(Of String)()
            Assert.Equal({"TIM", "Vodafone", "Tre", "Wind", "iliad"}, items)
            Assert.Equal("COM", f.Controls("TextBox1").Text)
            Assert.Equal("Porta COM", f.Controls("Label2").Text)
            Assert.Equal("TIM", f.Controls("Label1").Text)
            Assert.Equal("+393359609600", f.Controls("TextBox2").Text)
        End Using
    End Sub

    <Fact>
    Public Sub TheLastModemFoundGivesPortAndName()
        ' The searcher keeps only Win32_POTSModem lines, in file order, so it yields COM3 and then
        ' COM7. The serial-port line is skipped.
        Dim objects = Path.GetTempFileName()
        File.WriteAllLines(objects, {
            "Win32_POTSModem;Name=Modem Uno;AttachedTo=COM3",
            "Win32_SerialPort;Name=Porta seriale;AttachedTo=COM1",
            "Win32_POTSModem;Name=Modem GSM Due;AttachedTo=COM7"})
        Environment.SetEnvironmentVariable("WMI_OBJECTS", objects)
        Try
            Using f = Open()
                ' Two modems are found, and the second one's port and name win, which shows each
                ' later instance overwrites the earlier.
                Assert.Equal("COM7", f.Controls("TextBox1").Text)
                Assert.Equal("Modem GSM Due", f.Controls("Label2").Text)
            End Using
        Finally
            File.Delete(objects)
        End Try
    End Sub

    <Fact>
    Public Sub PickingACarrierFillsItsCentreNumber()
        Using f = Open()
            ' Setting SelectedItem raises the list's selection change, and the form's handler
            ' updates Label1 and TextBox2 from it.
            CType(f.Controls("ListBox1"), ListBox).SelectedItem = "iliad"
            Assert.Equal("iliad", f.Controls("Label1").Text)
            Assert.Equal("+393519999600", f.Controls("TextBox2").Text)
        End Using
    End Sub

    <Fact>
    Public Sub SalvaWritesPortAndNumberOverAnyOldFileAndCloses()
        Dim folder = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(folder)
        Dim before = Directory.GetCurrentDirectory()
        ' Form2 saves into the current directory, so an empty folder leaves exactly one file to
        ' find.
        Directory.SetCurrentDirectory(folder)
        Try
            For Each carrier In {"TIM", "Vodafone"}
                ' No Using here, because clicking Button1 closes and disposes the form.
                Dim f = Open()
                CType(f.Controls("ListBox1"), ListBox).SelectedItem = carrier
                f.Controls("TextBox1").Text = "COM4"
                CType(f.Controls("Button1"), Button).PerformClick()
                Assert.True(f.IsDisposed)
            Next
            Dim written = File.ReadAllLines(Directory.GetFiles(folder).Single())
            ' A single file holding the Vodafone run's values shows that the second save replaced
            ' the first.
            Assert.Equal({"COM4", "+393492000200"}, written)
        Finally
            Directory.SetCurrentDirectory(before)
        End Try
    End Sub

    <Fact>
    Public Sub AppPathIsTheProgramsFolder()
        Using f = Open()
            Assert.True(File.Exists(Path.Combine(f.App_Path(), "SMSCore.exe")))
        End Using
    End Sub

End Class
