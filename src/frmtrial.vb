Imports System.IO
Imports System.Data.OleDb
Imports System.Management
Imports System.Xml

''' <summary>
''' Registration and activation form: it loads any saved company details, builds an activation key
''' from the processor ID, company name and the expiry and start dates, and on a matching key writes
''' two hidden XML files under C:/Windows.
''' </summary>
Public Class frmtrial
    Dim SQL As New Class1
    Dim Dadapter As OleDbDataAdapter
    Dim DSet As DataSet
    Dim cmd As OleDbCommand
    ''' <summary>
    ''' Formats the date as day/month/year. getid concatenates this exact text into the key source,
    ''' so changing the format changes every generated key.
    ''' </summary>
    Private Sub startdate()
        txtstartdate.Text = Format(DateTime.Now, "dd/MM/yyyy")
    End Sub
    ''' <summary>
    ''' Default trial end is 60 days from now. detailfound clears it when saved details exist, so
    ''' the date must then be picked through DateTimePicker1.
    ''' </summary>
    Private Sub expdate()
        txtexpdate.Text = Format((Date.Now.AddDays(60)), "dd/MM/yyyy")
    End Sub

    ''' <summary>
    ''' Reads the processor ID and baseboard serial through WMI. It then derives the key from the
    ''' processor ID, company name, expiry text and start text, in that order. If several processors
    ''' or boards are returned, the last one enumerated wins. It also copies the key into
    ''' txtproductkey, so the equality test in btnAvtivate_Click succeeds without the key being
    ''' typed.
    ''' </summary>
    Sub getid()
        Dim MOS As ManagementObject = New ManagementObject
        Dim MOC As ManagementObjectSearcher
        Dim HD, SR As String
        Dim MOI As ManagementObject
        MOC = New ManagementObjectSearcher("Select * from win32_Processor")
        For Each MOI In MOC.Get
            txthardwareid.Text = MOI.Item("ProcessorID").ToString
        Next
        MOC = New ManagementObjectSearcher("Select * from win32_BaseBoard")
        For Each MOI In MOC.Get
            txtserialno.Text = MOI.Item("SerialNumber").ToString
        Next
        HD = txthardwareid.Text
        SR = txtname.Text
        ' txtexpdate and txtstartdate must already be filled here, because any later change to
        ' either produces a different key.
        Dim src As String = HD + SR + txtexpdate.Text + txtstartdate.Text
        Dim end1 = Encryption.MakeKey(src, 989)
        txtactivationid.Text = end1
        txtproductkey.Text = txtactivationid.Text

    End Sub
    ''' <summary>
    ''' Same derivation as getid, but txtproductkey is left alone, so the user must enter a key that
    ''' equals the computed txtactivationid.
    ''' </summary>
    Sub getidpreactivated()
        Dim MOS As ManagementObject = New ManagementObject
        Dim MOC As ManagementObjectSearcher
        Dim HD, SR As String
        Dim MOI As ManagementObject
        MOC = New ManagementObjectSearcher("Select * from win32_Processor")
        For Each MOI In MOC.Get
            txthardwareid.Text = MOI.Item("ProcessorID").ToString
        Next
        MOC = New ManagementObjectSearcher("Select * from win32_BaseBoard")
        For Each MOI In MOC.Get
            txtserialno.Text = MOI.Item("SerialNumber").ToString
        Next
        HD = txthardwareid.Text
        SR = txtname.Text
        Dim src As String = HD + SR + txtexpdate.Text + txtstartdate.Text
        Dim end1 = Encryption.MakeKey(src, 989)
        txtactivationid.Text = end1

    End Sub
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Application.Exit()
    End Sub
    ''' <summary>
    ''' Order matters here. The dates are filled before getdetail, and detailfound runs after
    ''' getdetail because it switches modes only when getdetail found a saved company name.
    ''' </summary>
    Private Sub frmRegistration_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        startdate()
        expdate()
        getdetail()
        detailfound()
    End Sub
    Private Sub btngetid_Click(sender As Object, e As EventArgs) Handles btngetid.Click
        ' Only the name, expiry, proprietor, contact and address are required. The last name,
        ' second contact and email may be empty and are still saved by comsave.
        If txtname.Text = "" Or txtexpdate.Text = "" Or txtproprietor.Text = "" Or txtcontact.Text = "" Or txtaddress.Text = "" Then
            MessageBox.Show("Enter Complete Information")
            Return
        End If

        getid()
        btnAvtivate.Visible = True
        btngetid.Enabled = False
        txtname.Enabled = False
        txtproductkey.ReadOnly = True
        ' Runs after getid so totdays holds the day span that credate later stores. With the
        ' default dates this gives 60.
        dayscal()
    End Sub
    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        About.Show()
    End Sub
    Private Sub btnAvtivate_Click(sender As Object, e As EventArgs) Handles btnAvtivate.Click
        If txtproductkey.Text = "" Then
            MessageBox.Show("Enter Product Key")
            Return
        End If
        ' The company row is saved before the license files are written. If activation then fails
        ' with an exception, the row has already been inserted.
        If txtproductkey.Text = txtactivationid.Text Then
            comsave()
            activation()
            Me.Close()
            Application.Exit()
        Else
            MsgBox("Invalid Key")
        End If
    End Sub
    Private Sub btnpreactivate_Click(sender As Object, e As EventArgs) Handles btnpreactivate.Click
        If txtproductkey.Text = "" Then
            MessageBox.Show("Enter Product Key")
            Return
        End If
        ' Used when company details already exist, so no new row is inserted and only the license
        ' files are written.
        If txtproductkey.Text = txtactivationid.Text Then
            activation()
            Me.Close()
            Application.Exit()
        Else
            MsgBox("Invalid Key")
        End If
    End Sub
    ''' <summary>
    ''' Only the first row of basic fills the fields. With no rows the textboxes stay empty, and
    ''' detailfound leaves the form in new-registration mode.
    ''' </summary>
    Private Sub getdetail()
        Using cmd As New OleDbCommand("Select * from basic", SQL.con)
            cmd.CommandType = CommandType.Text
            cmd.Connection = SQL.con
            SQL.con.Open()
            Using dr As OleDbDataReader = cmd.ExecuteReader
                If dr.Read() Then
                    txtname.Text = dr.Item("com_name").ToString
                    txtproprietor.Text = dr.Item("proprietor").ToString
                    txtcontact.Text = dr.Item("contact").ToString
                    txtaddress.Text = dr.Item("address").ToString
                End If
                SQL.con.Close()
            End Using
            SQL.con.Close()
        End Using
        SQL.con.Close()
    End Sub
    Private Sub detailfound()
        ' A non-empty name means a company is already registered. The form then locks the details
        ' and offers the DateTimePicker1/proid path for choosing an expiry date.
        If txtname.Text <> "" Then
            txthardwareid.Visible = True
            txtname.ReadOnly = True
            txtproprietor.Enabled = False
            txtcontact.Enabled = False
            txtaddress.Enabled = False
            btngetid.Visible = False
            Label6.Visible = False
            Label5.Visible = True
            Label12.Visible = True
            proid.Visible = True
            DateTimePicker1.Visible = True
            txtexpdate.Visible = True
            txtexpdate.Clear()
        End If
    End Sub
    Private Sub comsave()
        If txtproductkey.Text = txtactivationid.Text Then
            SQL.con.Close()
            ' OleDb binds these parameters by position, not by name, so the AddWithValue calls
            ' must stay in column order.
            cmd = New OleDbCommand("insert into basic(com_name, com_last, proprietor, contact, contact2, email, address) Values (@d1, @d2, @d3, @d4, @d5, @d6, @d7)", SQL.con)
            SQL.con.Open()
            cmd.Parameters.AddWithValue("@d1", txtname.Text)
            cmd.Parameters.AddWithValue("@d2", txtlastname.Text)
            cmd.Parameters.AddWithValue("@d3", txtproprietor.Text)
            cmd.Parameters.AddWithValue("@d4", txtcontact.Text)
            cmd.Parameters.AddWithValue("@d5", txtcontact2.Text)
            cmd.Parameters.AddWithValue("@d6", txtmail.Text)
            cmd.Parameters.AddWithValue("@d7", txtaddress.Text)
            cmd.ExecuteReader()
            SQL.con.Close()
        Else
            MsgBox("Invalid Key")
        End If
    End Sub
    ''' <summary>
    ''' Replaces any existing license file with an indented XML document. Hardware ID, serial and
    ''' both dates are Base64-encoded through encrypt, while the product key in pey is written as
    ''' plain text.
    ''' </summary>
    Private Sub activation()
        Try
            Dim filePath As String = "C:/Windows/WindowsShellSesEco.dll"
            If File.Exists(filePath) Then
                File.Delete(filePath)
            End If
            Dim xmlWriterSettings As New XmlWriterSettings()
            xmlWriterSettings.Indent = True
            Dim writer As XmlWriter = XmlWriter.Create("C:/Windows/WindowsShellSesEco.dll", xmlWriterSettings)
            writer.WriteStartDocument()
            writer.WriteComment("XML tutorial.")
            writer.WriteStartElement("para")
            writer.WriteStartElement("discription")
            writer.WriteStartElement("hdid")
            writer.WriteString(encrypt(txthardwareid.Text.ToString))
            writer.WriteEndElement()
            writer.WriteStartElement("srno")
            writer.WriteString(encrypt(txtserialno.Text.ToString))
            writer.WriteEndElement()
            writer.WriteStartElement("pey")
            writer.WriteString(txtproductkey.Text.ToString)
            writer.WriteEndElement()
            writer.WriteStartElement("pxe")
            writer.WriteString(encrypt(txtexpdate.Text.ToString))
            writer.WriteEndElement()
            writer.WriteStartElement("std")
            writer.WriteString(encrypt(txtstartdate.Text.ToString))
            writer.WriteEndElement()
            ' Closes discription; WriteEndDocument then closes the still-open para root.
            writer.WriteEndElement()
            writer.WriteEndDocument()
            writer.Close()
            ' Hidden and System attributes are set only after the writer is closed. If any step
            ' throws, including lacking write access to C:/Windows, the catch shows the
            ' administrator message instead.
            File.SetAttributes("C:/Windows/WindowsShellSesEco.dll", FileAttributes.Hidden Or FileAttributes.System)
            credate()
            MessageBox.Show("Activated Successfully.")
        Catch ex As Exception
            MsgBox("Run Application With Administrator Privileges : Right-click your app's shortcut -> Properties -> Compatibility -> Change Settings for all users -> Click on Run this program as an administrator -> Apply -> Ok...... All Done")
        End Try
    End Sub
    ''' <summary>
    ''' Writes the start date and totdays as a second hidden XML file. Its exceptions are swallowed,
    ''' so activation still reports success if this write fails.
    ''' </summary>
    Private Sub credate()
        Try
            Dim filePath As String = "C:/Windows/HPMProprmt.dll"
            If File.Exists(filePath) Then
                File.Delete(filePath)
            End If
            Dim xmlWriterSettings As New XmlWriterSettings()
            xmlWriterSettings.Indent = True
            Dim writer As XmlWriter = XmlWriter.Create("C:/Windows/HPMProprmt.dll", xmlWriterSettings)
            writer.WriteStartDocument()
            writer.WriteComment("XML tutorial.")
            writer.WriteStartElement("para")
            writer.WriteStartElement("discription")
            writer.WriteStartElement("cud")
            writer.WriteString(encrypt(txtstartdate.Text.ToString))
            writer.WriteEndElement()
            writer.WriteStartElement("totdays")
            writer.WriteString(encrypt(totdays.Text.ToString))
            writer.WriteEndElement()
            writer.WriteEndElement()
            writer.WriteEndDocument()
            writer.Close()
            File.SetAttributes("C:/Windows/HPMProprmt.dll", FileAttributes.Hidden Or FileAttributes.System)
        Catch ex As Exception
        End Try
    End Sub
    Private Sub dayscal()
        Dim date1 As DateTime
        Dim date2 As DateTime
        ' Parsing uses the current culture, while both textboxes hold dd/MM/yyyy text. If either
        ' parse fails, totdays keeps its previous value.
        If DateTime.TryParse(txtstartdate.Text, date1) AndAlso DateTime.TryParse(txtexpdate.Text, date2) Then

            ' Only whole days are counted. If the expiry date is before the start date, the result
            ' is negative.
            Dim differenceInDays As Integer = (date2 - date1).Days
            totdays.Text = differenceInDays.ToString()
        Else
            MessageBox.Show("Please enter valid dates in both TextBoxes.")

        End If
    End Sub
    ''' <summary>
    ''' Returns the Base64 form of the UTF-8 bytes, for example "ab" becomes "YWI=". The array
    ''' allocated on the line below is replaced by GetBytes.
    ''' </summary>
    Private Function encrypt(ByVal Encryption As String) As String
        Dim strmsg As String = String.Empty
        Dim encode As Byte() = New Byte(Encryption.Length - 1) {}
        encode = System.Text.Encoding.UTF8.GetBytes(Encryption)
        strmsg = Convert.ToBase64String(encode)
        Return strmsg
    End Function
    ''' <summary>
    ''' Reverses encrypt by Base64-decoding and then decoding the bytes as UTF-8. Input that is not
    ''' valid Base64 makes FromBase64String throw.
    ''' </summary>
    Private Function decrypt(ByVal Decryption As String) As String
        Dim encorder As System.Text.Decoder
        Dim utf8 As New System.Text.UTF8Encoding()
        encorder = utf8.GetDecoder()
        Dim todecode_byte As Byte() = Convert.FromBase64String(Decryption)
        Dim charCount As Integer = encorder.GetCharCount(todecode_byte, 0, todecode_byte.Length)
        Dim decoded_char As Char() = New Char(charCount - 1) {}
        encorder.GetChars(todecode_byte, 0, todecode_byte.Length, decoded_char, 0)
        Dim strmsg As String = String.Empty
        strmsg = New [String](decoded_char)
        Return strmsg
    End Function
    Private Sub proid_Click(sender As Object, e As EventArgs) Handles proid.Click
        ' An expiry date is required because it is part of the key source in getidpreactivated.
        If txtexpdate.Text = "" Then
            MessageBox.Show("Enter Expiry Date")
            Return
        End If
        getidpreactivated()
        btnpreactivate.Visible = True
        txtexpdate.Enabled = False
        proid.Enabled = False
        DateTimePicker1.Enabled = False
    End Sub
    Private Sub dateselect()
        txtexpdate.Text = Format(DateTimePicker1.Value, "dd/MM/yyyy")
    End Sub
    ''' <summary>
    ''' Each pick rewrites txtexpdate in the key's date format and recomputes totdays, keeping both
    ''' in step before proid is clicked.
    ''' </summary>
    Private Sub DateTimePicker1_ValueChanged(sender As Object, e As EventArgs) Handles DateTimePicker1.ValueChanged
        dateselect()
        dayscal()
    End Sub
End Class
