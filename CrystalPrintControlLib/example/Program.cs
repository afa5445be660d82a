// Prints a page range on the stand-in print control, and writes each of its events and the printer's bins.
using System;
using CrystalPrintControlLib;
using CrystalPrintControlStandIn;

static class Program
{
    static int Main(string[] args)
    {
        if (args.Length != 3)
        {
            // Exit code 2 marks a wrong argument count, and nothing is created before this check.
            Console.Error.WriteLine("usage: example.exe FIRST_PAGE LAST_PAGE PRINTER_NAME");
            return 2;
        }
        CrystalPrintControl control = new PrintControl(args[2]);
        control.PrintingProgress += bytes => Console.WriteLine("PrintingProgress: " + bytes + " bytes received");
        control.Finished += (jobId, error) => Console.WriteLine("Finished: job " + jobId + (error == "" ? ", no error" : ", error: " + error));
        // int.Parse throws on a non-numeric page, and if FIRST_PAGE exceeds LAST_PAGE no progress
        // is written but Finished still is.
        control.SetPageRange(int.Parse(args[0]), int.Parse(args[1]));
        control.PrintReport();
        Array bins = control.GetAvailableBins(args[2]), names = control.GetAvailableBinNames(args[2]);
        // Both arrays come from the same bin list in the same order, so index i pairs a bin number
        // with its name.
        for (int i = 0; i < bins.Length; i++)
            Console.WriteLine("Bin " + bins.GetValue(i) + ": " + names.GetValue(i));
        return 0;
    }
}
