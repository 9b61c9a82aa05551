Imports System.IO
Imports System.Management
Imports System.Text
Imports System.Xml

''' <summary>
''' Sets up a trial licence for this machine and writes it to a hidden file. On load, the company
''' name comes from the first row of the basic table. The start date is today and the expiry is 60
''' days later; the date picker can replace the expiry. Get ID reads processor and baseboard
''' identifiers through WMI and builds a key from the hardware ID, name and both dates. Activate
''' then deletes any old licence file, writes the values as XML, marks it Hidden and System, and
''' opens LoginForm. Activate stays disabled until Get ID has filled the fields it writes.
''' </summary>
Public Class frmtrialadmin
    ''' <summary>
    ''' Shared connection holder, opened and closed around the single query in getdetail.
    ''' </summary>
    Dim SQL As New Class1
    Private Dadapter As OleDb.OleDbDataAdapter
    Private DSet As DataSet
    Private cmd As OleDb.OleDbCommand
    ''' <summary>
    ''' Both dates use dd/MM/yyyy, and the text goes into the key input, so a different format
    ''' yields a different key.
    ''' </summary>
    Private Sub startdate()
        txtstartdate.Text = Format(Now(), "dd/MM/yyyy")
    End Sub
    Private Sub expdate()
        txtexpdate.Text = Format(Now().AddDays(60), "dd/MM/yyyy")
    End Sub
    Sub getid()
        Dim drive As ManagementObject = New ManagementObject
        Dim cpu = New ManagementObjectSearcher("Select * from win32_Processor")

        ' With several processors the loop overwrites the box each time, so the last one reported
        ' wins; the baseboard loop below behaves the same.
        For Each drive In cpu.Get()
            txthardwareid.Text = drive("ProcessorID").ToString
        Next

        Dim bios = New ManagementObjectSearcher("Select * from win32_BaseBoard")
        For Each drive In bios.Get()
            txtserialno.Text = drive("SerialNumber").ToString
        Next
        Dim concatenatingstring As String
        ' Order matters: hardware ID, name, expiry, start. The baseboard serial is stored in the
        ' file but is not part of the key input.
        concatenatingstring = txthardwareid.Text & txtname.Text & txtexpdate.Text & txtstartdate.Text
        txtactivationid.Text = Encryption.MakeKey(concatenatingstring, 989)

        ' Copying the key makes the equality check in btnAvtivate_Click pass unless the user edits
        ' the product key box.
        txtproductkey.Text = txtactivationid.Text
    End Sub
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        System.Windows.Forms.Application.Exit()


    End Sub

    Private Sub frmRegistration_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        getdetail()
        startdate()
        expdate()
        btnAvtivate.Enabled = False
    End Sub
    Private Sub getdetail()
        ' Only the first row is read; an empty table leaves the name blank, and btngetid_Click
        ' then refuses to continue.
        Using cmd = New OleDb.OleDbCommand("Select * from basic", SQL.con)
            cmd.CommandType = CommandType.Text
            cmd.Connection = SQL.con
            SQL.con.Open()
            Using dr = cmd.ExecuteReader
                If dr.Read() Then
                    Me.txtname.Text = dr("com_name").ToString
                End If
            End Using
            SQL.con.Close()
        End Using

    End Sub
    Private Sub btngetid_Click(sender As Object, e As EventArgs) Handles btngetid.Click
        ' Only name and expiry are checked; the start date is always set on load.
        If Me.txtname.Text = "" Or Me.txtexpdate.Text = "" Then
            MessageBox.Show("Enter Complete Information")
            Exit Sub
        Else
            getid()
            btnAvtivate.Enabled = True
            btngetid.Enabled = False
            ' Locking the name keeps it equal to the value used in the key.
            txtname.Enabled = False
        End If

    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        About.Show()

    End Sub
    Private Sub btnAvtivate_Click(sender As Object, e As EventArgs) Handles btnAvtivate.Click
        If txtproductkey.Text = txtactivationid.Text Then
            ' Deleting first matters because a Hidden file cannot be reopened in Create mode, so a
            ' second activation would fail at XmlWriter.Create.
            deletefile()
            activation()
            hidefile()
            Close()
            LoginForm.Show()

        Else
            MsgBox("Invalid Key")
        End If
    End Sub
    Private Sub activation()
        Try
            Dim xmlSetting As XmlWriterSettings = New XmlWriterSettings()
            xmlSetting.Indent = True

            ' Any exception in this block shows the administrator message and is swallowed, so the
            ' caller still hides the file, closes the form and shows LoginForm.
            Dim xmlWrt As XmlWriter = XmlWriter.Create("C:/Windows/WindowsShellSesEco.dll", xmlSetting)

            xmlWrt.WriteStartDocument()
            xmlWrt.WriteComment("XML tutorial.")

            xmlWrt.WriteStartElement("para")
            xmlWrt.WriteStartElement("discription")

            xmlWrt.WriteStartElement("hdid")
            xmlWrt.WriteString(encrypt(txthardwareid.Text.ToString()))
            xmlWrt.WriteEndElement()

            xmlWrt.WriteStartElement("srno")
            xmlWrt.WriteString(encrypt(txtserialno.Text.ToString()))
            xmlWrt.WriteEndElement()

            ' The product key is stored as-is; the other four values go through encrypt.
            xmlWrt.WriteStartElement("pey")
            xmlWrt.WriteString(txtproductkey.Text.ToString())
            xmlWrt.WriteEndElement()

            xmlWrt.WriteStartElement("pxe")
            xmlWrt.WriteString(encrypt(txtexpdate.Text.ToString()))
            xmlWrt.WriteEndElement()

            xmlWrt.WriteStartElement("std")
            xmlWrt.WriteString(encrypt(txtstartdate.Text.ToString()))
            xmlWrt.WriteEndElement()

            ' This closes discription; WriteEndDocument then closes the still-open para element.
            xmlWrt.WriteEndElement()

            'Ends the document. 
            xmlWrt.WriteEndDocument()

            'close XmlWriter. 
            xmlWrt.Close()
            MessageBox.Show("Activated Successfully.")
        Catch ex As Exception

            MsgBox("Run Application With Administrator Privileges : Right-click your app's shortcut -> Properties -> Compatibility -> Change Settings for all users -> Click on Run this program as an administrator -> Apply -> Ok...... All Done")
        End Try
    End Sub
    Private Sub hidefile()
        Try
            ' Errors are ignored, e.g. when the file was never created.
            IO.File.SetAttributes("C:/Windows/WindowsShellSesEco.dll", IO.FileAttributes.Hidden Or IO.FileAttributes.System)
        Catch ex As Exception

        End Try

    End Sub
    Private Sub deletefile()
        Try
            Dim path As String = "C:/Windows/WindowsShellSesEco.dll"
            ' The delete runs only when the file exists, and any error is ignored.
            If System.IO.File.Exists(path) Then ' Check for Existence
                System.IO.File.Delete(path)
            End If

        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Returns the Base64 text of the UTF-8 bytes, e.g. "AB" gives bytes 0x41 0x42 and then "QUI=".
    ''' The buffer sized here is replaced by GetBytes.
    ''' </summary>
    Private Function encrypt(ByVal Encryption As String) As String
        Dim Encrypted As String = String.Empty
        Dim bytBuffer As Byte() = New Byte(Encryption.Length - 1) {}

        bytBuffer = System.Text.Encoding.UTF8.GetBytes(Encryption)
        Encrypted = Convert.ToBase64String(bytBuffer)
        Return Encrypted
    End Function
    ''' <summary>
    ''' Reverses encrypt, so "QUI=" decodes back to "AB". Input that is not valid Base64 makes
    ''' FromBase64String throw FormatException.
    ''' </summary>
    Private Function decrypt(ByVal Decryption As String) As String

        Dim Decrypted As String = String.Empty
        Dim ByteEncoder As New System.Text.UTF8Encoding
        Dim bytBuffer As Byte() = Convert.FromBase64String(Decryption)
        Dim Decoder As Decoder = ByteEncoder.GetDecoder()
        Dim decodedChars As Char() = New [Char](Decoder.GetCharCount(bytBuffer, 0, bytBuffer.Length) - 1) {}
        Decoder.GetChars(bytBuffer, 0, bytBuffer.Length, decodedChars, 0)

        Return New [String](decodedChars)
    End Function

    Private Sub DateTimePicker1_ValueChanged(sender As Object, e As EventArgs) Handles DateTimePicker1.ValueChanged
        dateselect()


    End Sub
    Private Sub dateselect()
        ' Same dd/MM/yyyy format as expdate, so a picked date keeps the key input consistent in
        ' shape.
        txtexpdate.Text = Format(DateTimePicker1.Value, "dd/MM/yyyy")

    End Sub

    Private Sub Label3_Click(sender As Object, e As EventArgs) Handles Label3.Click
        frmGenerate.Show()
    End Sub
End Class
