using System;
using System.Data;

namespace conn
{
    class RowStateDemo
    {
        /// <summary>
        /// Private so the class is only created inside Main.
        /// </summary>
        private RowStateDemo()
        {
        }

        //Entry point of the application.
        [STAThread]
        static void Main(string[] args)
        {
            //instantiate the class so the rest of the code can
            //be called on an instance; Main() must be static.
            RowStateDemo Demo = new RowStateDemo();
			Demo.DemonstrateAcceptChanges();
        }

        private void DemonstrateAcceptChanges()
        {
            //make a new table
            DataTable dTable = MakeTable();

            //Create a new row but do not insert it into the table yet.
            DataRow myRow = dTable.NewRow();

            //AcceptChanges does not affect this row because it is not
            //in the table yet. A new datarow keeps its state, Detached.
            dTable.AcceptChanges();

            //Show that AcceptChanges did not change the new row's state
            System.Console.WriteLine("{0}{1}", "New Row:myrow.state ", myRow.RowState);


            //Add the row to the table
            dTable.Rows.Add(myRow);

            //Call AcceptChanges to move the row's state from Added
            //to Unchanged.
            dTable.AcceptChanges();

            //At this point the rows state will be set to UnChanged.
            //This is now the Original version of the row! If you 
            //edit this row you will create a new version of it.
            System.Console.WriteLine("{0}{1}", "AddRow:myRow.RowState ", myRow.RowState);

            //Edit the row (Mimic User Action like a DB edit for updating)
            myRow["FirstName"] = "Alex";
            // Setting a column on an Unchanged row moves it to Modified and keeps the earlier
            // value as the Original version.
            System.Console.WriteLine("{0}{1}", "Modified ", myRow.RowState);

            //Now lets AcceptChanges again and see what happens to the rows state.
            dTable.AcceptChanges();
            // AcceptChanges copies the current values over the Original version, so the row is
            // back to Unchanged.
            System.Console.WriteLine("{0}{1}", "AcceptChanges: myRow.RowState ", myRow.RowState);

            //Delete the row and look at the state.
            myRow.Delete();
            System.Console.WriteLine("{0}{1}", "Deleted ", myRow.RowState);

            //Accept the changes again! Give attention to the state of the
            //row. Since this row was deleted before the AcceptChanges() call,
            //the row no longer will even be in the Rows Collections.
            dTable.AcceptChanges();
            // After AcceptChanges on a Deleted row the row is removed from Rows and its state
            // becomes Detached, the same state it had before it was added.
            System.Console.WriteLine("{0}{1}", "AcceptChanges: myRow.RowState ", myRow.RowState);


            //Call Accept multiple times to show that it doesnt hurt to call it
            //more than once.
            dTable.AcceptChanges();
            // On a row already Detached and out of the table, further AcceptChanges calls leave
            // its state unchanged, so both lines print Detached again.
            System.Console.WriteLine("{0}{1}", "AcceptChanges: myRow.RowState ", myRow.RowState);
            dTable.AcceptChanges();
            System.Console.WriteLine("{0}{1}", "AcceptChanges: myRow.RowState ", myRow.RowState);

        }

        /// <summary>
        /// FirstName is the only column, so the edit in DemonstrateAcceptChanges depends on this
        /// name matching exactly.
        /// </summary>
        private DataTable MakeTable()
        {
            //create a datatable.
            DataTable dTable = new DataTable("myTable");
            //Create a column
            DataColumn dc = new DataColumn("FirstName", Type.GetType("System.String"));
            //Add it to the table
            dTable.Columns.Add(dc);
            //return the table.
            return dTable;

        }
    }
}
