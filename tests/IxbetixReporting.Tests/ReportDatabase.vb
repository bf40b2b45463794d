' Creates a MariaDB database with a random name, builds its tables from Schema.sql beside the test
' binaries, and fills them with the fixed Rows the reporting tests compute their expectations
' from. The connection goes through the local Unix socket as root. ConnectionString adds the
' database name to the same server string the constructor used, and Dispose drops the database.
' PdfText renders any report to PDF, reads its text back and flattens the white space for
' substring checks.
Imports MySqlConnector

''' <summary>
''' A MariaDB database of its own for the tests, made from the part's schema and filled with the
''' rows below (the figures the tests expect are worked out from them), with the example host
''' started on it. Connects as root through the local socket; dropped at the end.
''' </summary>
Public Class ReportDatabase
    Implements IDisposable

    ''' <summary>
    ''' Eight hex characters of a new Guid keep concurrent runs from clashing on the database name.
    ''' </summary>
    Public ReadOnly Name As String = "ixbetix_reporting_test_" & Guid.NewGuid.ToString("N").Substring(0, 8)
    ''' <summary>
    ''' The string has no Database key and ends with ";", so adding "Database=..." gives a complete
    ''' connection string.
    ''' </summary>
    Private Const Server As String = "Server=/run/mysqld/mysqld.sock;Protocol=Unix;User ID=root;"

    ''' <summary>
    ''' The INSERTs give no column lists, so each row's values must follow the column order of
    ''' Schema.sql exactly.
    ''' </summary>
    Private Const Rows As String = "
INSERT INTO Usergroups VALUES (1,'Adults'),(2,'Kids');
INSERT INTO Users VALUES (1,'anna',1,'2024-03-15 10:00',1),(2,'bob',2,'2024-03-15 11:00',1),(3,'guest1',1,'2024-03-15 12:00',0),(4,'carl',1,'2024-01-01',0);
INSERT INTO Employees VALUES (1,'emp1'),(2,'emp2');
INSERT INTO ProductGroups VALUES (1,'Drinks');
INSERT INTO Products VALUES (1,'Cola',1,2.5,1,1,0,0,3,5,1),(2,'Chips',1,3,1,1,0,0,20,-1,1),(3,'Old gum',1,1,0.5,0,0,0,0,-1,0),(4,'Candy',1,1,0.5,1,0,0,10,-1,0);
INSERT INTO Offers VALUES (1,'Pizza menu',1,10,4,1);
INSERT INTO FinancialTransactions VALUES (1,'2024-03-15 10:30',1,1,1,1,0,15),(2,'2024-03-15 12:00',2,2,1,1,1,20),
  (3,'2024-03-15 13:00',1,1,2,4,0,-7),(4,'2024-03-16 09:00',2,1,1,2,0,30);
INSERT INTO FinancialProducts VALUES (1,1,1,1,'2024-03-15 10:30',2,5,1,0,0,1,0),(2,3,2,1,'2024-03-15 13:00',1,3,0.6,0,0,4,1);
INSERT INTO FinancialOffers VALUES (1,1,1,1,'2024-03-15 10:30',0,10,2,0,0,1,0),(2,3,-1,1,'2024-03-15 13:00',30,4,0,0,0,4,0);
INSERT INTO FinancialTime VALUES (1,2,2,60,20,4,0,0,1);
INSERT INTO ApplicationCategories VALUES (1,'Shooters',1);
INSERT INTO Applications VALUES (1,'Quake',1,1),(2,'Word',1,2);
INSERT INTO StatisticsMain VALUES (1,1,'2024-03-15 10:00',120),(2,2,'2024-03-15 14:00',60);
INSERT INTO StatisticsApplicationDetails VALUES (1,1,1,90),(2,2,2,60),(3,2,1,30);
INSERT INTO StatisticsTraffic VALUES (1,'2024-03-15 10:00',40),(2,'2024-03-15 14:00',60);
INSERT INTO LicenseSetups VALUES (1,'Quake licences');
INSERT INTO LicenseSetupsLog VALUES (1,1,'2024-03-15 15:00'),(2,1,'2024-03-15 16:00');
INSERT INTO ComputerErrorReports VALUES (1,7,'Old error','2024-03-01',1),(2,7,'Mouse broken','2024-03-15',2);
INSERT INTO LogEmployeesWork VALUES (1,1,'2024-03-15 09:00',480);
INSERT INTO Log VALUES (1,'2024-03-15 10:30',1,1,'Bought cola',3,1,10,1),(2,'2024-03-15 11:00',1,2,'Other user',0,1,0,-1);"

    Public Sub New()
        Run(Server, "CREATE DATABASE " & Name)
        Dim Schema As String = File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Schema.sql"))
        ' The schema and the rows run as a single multi-statement command on a connection to the
        ' new database.
        Run(Server & "Database=" & Name, Schema & Rows)
    End Sub

    Public ReadOnly Property ConnectionString() As String
        Get
            Return Server & "Database=" & Name
        End Get
    End Property

    ''' <summary>
    ''' Each call opens and disposes its own connection, so no connection stays open between the
    ''' setup and the drop.
    ''' </summary>
    Private Shared Sub Run(ByVal Connection As String, ByVal SQL As String)
        Using conn As New MySqlConnection(Connection), cmd As New MySqlCommand(SQL, conn)
            conn.Open()
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>
    ''' The report as a PDF, read back by pdftotext with its white space made single spaces.
    ''' </summary>
    Public Shared Function PdfText(ByVal Report As ReportDocument) As String
        Dim pdf As New FileInfo(Path.Combine(Path.GetTempPath(), Guid.NewGuid.ToString("N") & ".pdf"))
        ReportHandling.ConvertReportToPDF(Report, pdf)
        ' The text file that ReportHandlingTests.PdfText produces beside the PDF is deleted as
        ' well, next.
        Dim text As String = ReportHandlingTests.PdfText(pdf)
        File.Delete(pdf.FullName)
        File.Delete(Path.ChangeExtension(pdf.FullName, ".txt"))
        ' Line breaks and column gaps in the extracted text become single spaces, so a test string
        ' like "Cola 2 1.00 5.00" matches a table row.
        Return System.Text.RegularExpressions.Regex.Replace(text, "\s+", " ")
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Connects without a database so the test database can be dropped.
        Run(Server, "DROP DATABASE " & Name)
    End Sub
End Class
