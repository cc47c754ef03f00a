using Microsoft.JScript;

[System.Runtime.CompilerServices.CompilerGlobalScopeAttribute()]
public class PackageGlobalScope : Microsoft.JScript.GlobalScope
{
    
    public PackageGlobalScope(Microsoft.JScript.GlobalScope parent) : 
            base(parent, parent.engine)
    {
    }
    
    public object CreatePackage()
    {
        Microsoft.JScript.Package.JScriptPackage("SelvoRix", engine);
        return null;
    }
}
