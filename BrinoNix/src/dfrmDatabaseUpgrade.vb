' Each button sends one fixed Jet-style DDL statement through runSql against the shared database:
' it creates, indexes, alters or drops a tblCustomers table, creates a DeleteCustomers procedure,
' or changes the database password. Each handler builds its SQL by concatenation. When runSql
' returns anything other than "1", the handler shows the full statement for inspection. Button8
' instead reads t_b_Consumer from a test-data database into a DataSet. The tblCustomers buttons
' depend on order: the index and column changes need the table that Button1 creates, and Button2
' removes it again.
Option Strict OFF
Option Explicit ON 

Imports System.Data.OleDb
Imports System.Drawing.Text

Public Class dfrmDatabaseUpgrade
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim strSql As String
        strSql = "            CREATE TABLE tblCustomers "
        strSql += "   (CustomerID INTEGER NOT NULL,"
        strSql += "   [Last Name] TEXT(50) NOT NULL,"
        strSql += "   [First Name] TEXT(50) NOT NULL,"
        strSql += "   Phone TEXT(10),"
        strSql += "   Email TEXT(50))"

        ' Only the exact string "1" counts as success; any other return, including an empty one,
        ' shows "False" followed by the statement text.
        If runSql(strSql) = "1" Then
            MsgBox("OK", MsgBoxStyle.OKOnly, MSGTITLE)
        Else
            MsgBox("False" + vbNewLine + strSql, MsgBoxStyle.Exclamation, MSGTITLE)
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim strSql As String
        strSql = "              DROP TABLE tblCustomers"

        If runSql(strSql) = "1" Then
            MsgBox("OK", MsgBoxStyle.OKOnly, MSGTITLE)
        Else
            MsgBox("False" + vbNewLine + strSql, MsgBoxStyle.Exclamation, MSGTITLE)
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim strSql As String
        strSql = "              CREATE INDEX idxCustomerID "
        strSql += "      ON tblCustomers (CustomerID)"
        ' WITH PRIMARY makes this index the table's primary key, so it fails on duplicate
        ' CustomerID values or if the table already has a primary key.
        strSql += "          With PRIMARY"

        If runSql(strSql) = "1" Then
            MsgBox("OK", MsgBoxStyle.OKOnly, MSGTITLE)
        Else
            MsgBox("False" + vbNewLine + strSql, MsgBoxStyle.Exclamation, MSGTITLE)
        End If
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim strSql As String
        strSql = "            "
        strSql += "     ALTER TABLE tblCustomers"
        ' This fails if Address already exists; Button5 then widens the same column from 30 to 40
        ' characters.
        strSql += "       ADD COLUMN Address TEXT(30)"

        If runSql(strSql) = "1" Then
            MsgBox("OK", MsgBoxStyle.OKOnly, MSGTITLE)
        Else
            MsgBox("False" + vbNewLine + strSql, MsgBoxStyle.Exclamation, MSGTITLE)
        End If

    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Dim strSql As String
        strSql = "            "
        strSql += "     ALTER TABLE tblCustomers"
        strSql += "       ALTER COLUMN Address TEXT(40)"

        If runSql(strSql) = "1" Then
            MsgBox("OK", MsgBoxStyle.OKOnly, MSGTITLE)
        Else
            MsgBox("False" + vbNewLine + strSql, MsgBoxStyle.Exclamation, MSGTITLE)
        End If
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click

        Dim strSql As String

        strSql = "            "
        strSql += "        CREATE PROCEDURE DeleteCustomers"
        strSql += "      (prmCustomerID INTEGER) AS"
        strSql += "      DELETE FROM tblCustomers"
        ' Deletes every customer whose ID is strictly below the parameter: for example,
        ' prmCustomerID 100 removes IDs up to 99 and keeps 100.
        strSql += "           WHERE(tblCustomers.CustomerID < prmCustomerID)"

        If runSql(strSql) = "1" Then
            MsgBox("OK", MsgBoxStyle.OKOnly, MSGTITLE)
        Else
            MsgBox("False" + vbNewLine + strSql, MsgBoxStyle.Exclamation, MSGTITLE)
        End If

    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Dim strSql As String

        strSql = "            "
        ' Jet expects the new password first and the old one second, so TextBox2 supplies the new
        ' password and TextBox1 the current one.
        strSql += "       ALTER DATABASE PASSWORD " + TextBox2.Text + " " + TextBox1.Text

        If runSql(strSql) = "1" Then
            MsgBox("OK", MsgBoxStyle.OKOnly, MSGTITLE)
        Else
            MsgBox("False" + vbNewLine + strSql, MsgBoxStyle.Exclamation, MSGTITLE)
        End If

    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        ' Points the shared Access connection string at the test-data file by replacing every
        ' "iCCard" occurrence in it.
        Dim strCnStr As String = g_cnStrAcc.Replace("iCCard", "iCCard-TestData")
        Dim da As OleDbDataAdapter
        Dim objDs As DataSet
        Dim tabData As DataTable
        Dim r As Integer

        Try
            objDs = New DataSet
            da = New OleDbDataAdapter("SELECT * FROM t_b_Consumer ", strCnStr)
            ' Fill opens and closes the connection itself; any failure, such as a missing file or
            ' table, lands in the Catch and is shown as a message.
            da.Fill(objDs, "t_b_Consumer")

            tabData = objDs.Tables("t_b_Consumer")

            For r = 0 To tabData.Rows.Count - 1
            Next

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, MSGTITLE)
        End Try

    End Sub

    Private Sub dfrmDatabaseUpgrade_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Runs once when the form loads, before it is first shown, so whatever it changes on the
        ' controls is in place before any button is used.
        replaceStr4Control(Me, True)
    End Sub
End Class
