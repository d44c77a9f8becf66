' Shows version and author details: the Load handler builds a short string into txtVer, and the OK
' handler closes with an OK result.
Option Strict On
Option Explicit On

Imports System.Windows.Forms

Public Class DialogVer

    Private Sub OK_Button_Click(ByVal sender As System.Object, _
                                ByVal e As System.EventArgs) Handles VerOK.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub DialogVer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim strVer As String = ""

        strVer += vbCrLf & "　　　　　あたしのつくったリバーシ Ver 3.5" & vbCrLf

        ' The line continuation makes this a single append holding two lines plus a trailing
        ' break.
        strVer += vbCrLf & "　　　　　　　　作成者　ぽん" & _
                  vbCrLf & "　　　　　　　　作成日　2007年11月" & vbCrLf

        strVer += vbCrLf & "　　http://www.homepage.example/"

        txtVer.Text = strVer

    End Sub

End Class
