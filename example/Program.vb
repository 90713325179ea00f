''' <summary>
''' Builds a typed employee data set with three rows, looks up the row whose ID key is 2, and prints
''' its fields.
''' </summary>
Module Program
    Sub Main()
        Dim ds As New DSEmployee
        ds.Employee.AddEmployeeRow("Databases", "North Campus", "Lecturer", 1, "0300-1111111", Nothing)
        ds.Employee.AddEmployeeRow("Networks", "South Campus", "Professor", 2, "0300-2222222", Nothing)
        ds.Employee.AddEmployeeRow("Accounting", "North Campus", "Registrar", 3, "0300-3333333", Nothing)

        Dim found As DSEmployee.EmployeeRow = ds.Employee.FindByID(2)
        Console.WriteLine("Employee {0}: {1}, {2}, {3}, {4}", found.ID, found.Designation, found.Campus, found.AreasofInterest, found.Mobile)

        Dim xml As New StringWriter
        ' Writes the whole set as XML text, then reads that text into a fresh set to show that
        ' every row survives the round trip.
        ds.WriteXml(xml)
        Console.WriteLine(xml.ToString())

        Dim copy As New DSEmployee
        copy.ReadXml(New StringReader(xml.ToString()))
        Console.WriteLine("Read back {0} employees from the XML.", copy.Employee.Count)
    End Sub
End Module
