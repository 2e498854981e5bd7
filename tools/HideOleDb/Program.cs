// Build step: writes a copy of the net48 System.Data reference assembly in which every type of the
// System.Data.OleDb namespace is non-public, so that stubs/oledb can supply those types under Mono.
using System.IO;
using Mono.Cecil;

var input = args[0];
var output = args[1];
Directory.CreateDirectory(Path.GetDirectoryName(output));
using var module = ModuleDefinition.ReadModule(input);
foreach (var type in module.Types)
{
    if (type.Namespace == "System.Data.OleDb" && type.IsPublic)
        type.IsPublic = false;
}
var temp = output + "." + System.Guid.NewGuid().ToString("N");
module.Write(temp);
File.Move(temp, output, true);
