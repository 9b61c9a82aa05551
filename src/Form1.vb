Option Explicit On
Imports System.IO
Imports System.Security.Cryptography
Imports System.Xml
Public Class Form1
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim sFile As String = "tutorial.xml"
        If System.IO.File.Exists(sFile.ToString) = True Then
            Dim XmlReặader As XmlReader
            XmlReặader = New XmlTextReader(sFile.ToString)
            CType(XmlReặader, XmlTextReader).XmlResolver = Nothing
            Do While (XmlReặader.Read())

                If XmlReặader.NodeType = XmlNodeType.Element Then
                    If XmlReặader.Name = "company_Name" Then
                        txtcompany.Visible = True
                        txtcompany.Text = XmlReặader.ReadInnerXml.ToString()
                    End If
                    If XmlReặader.Name = "hdid" Then
                        txthdid.Visible = True
                        txthdid.Text = XmlReặader.ReadInnerXml.ToString()
                    End If
                    If XmlReặader.Name = "srno" Then
                        txtsrno.Visible = True
                        txtsrno.Text = XmlReặader.ReadInnerXml.ToString()
                    End If
                    If XmlReặader.Name = "pkey" Then
                        txtpkey.Visible = True
                        txtpkey.Text = XmlReặader.ReadInnerXml.ToString()
                    End If
                    If XmlReặader.Name = "expdate" Then
                        txtexpdate.Visible = True
                        txtexpdate.Text = XmlReặader.ReadInnerXml.ToString()
                    End If
                    If XmlReặader.Name = "startdate" Then
                        txtstartdate.Visible = True
                        txtstartdate.Text = XmlReặader.ReadInnerXml.ToString()
                    End If
                End If

            Loop
        Else
            MsgBox("You Need to Activate the product")
            Me.Hide()
            frmtrial.Show()
            Me.Hide()

        End If
    End Sub
End Class
