/// <summary>
/// Prints to standard error and exits -1 when the first argument is missing or exactly "false";
/// otherwise prints to standard output and exits 0.
/// </summary>
public static class exec_case_exe {
    public static int Main(string[] args) {
        if (args == null || args.Length == 0 || args[0] == "false") {
            System.Console.Error.WriteLine("error");
            return -1;
        } else {
            System.Console.Out.WriteLine("output");
            return 0;
        }
    }
}
