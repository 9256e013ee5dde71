/*
 * Takes a priority from the first argument or defaults to Idle, stores it as the priority
 * environment value, runs global initialization, then blocks on console input.
 */
using zenbevia.root.connector;
using zenbevia.root.envs;
using zenbevia.root.utils;
using System;

public static class priority_activity
{
    public static void Main(string[] args)
    {
        string priorityValue;
        if (_array.isemptyarray(args))
        {
            priorityValue = "Idle";
        }
        else
        {
            priorityValue = args[0];
        }
        // Stored before global_init.execute runs, so the value is already set during that call.
        _env_value.set_env("priority", priorityValue);
        global_init.execute(0, false);
        Console.WriteLine();
        Console.Read();
    }
}
