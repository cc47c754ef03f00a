// Stand-in for Microsoft.JScript, the JScript .NET run-time library, which Mono, Debian and NuGet
// don't have. It holds only the types and members that SelvoRix (JClass.cs, PackageGlobalScope.cs)
// calls; Eval.JScriptEvaluate hands the expression to the Jint interpreter.
using System;
using System.Collections.Generic;
using System.Globalization;
using Jint;
using Microsoft.JScript.Vsa;

namespace Microsoft.JScript
{
    public interface INeedEngine
    {
        VsaEngine GetEngine();
        void SetEngine(VsaEngine engine);
    }

    public enum JSFunctionAttributeEnum
    {
        None = 0,
        HasArguments = 1,
        HasThisObject = 2,
        IsNested = 4,
        HasStackFrame = 8,
        HasVarArgs = 16,
        HasEngine = 32,
    }

    [AttributeUsage(AttributeTargets.Method | AttributeTargets.Constructor)]
    public class JSFunctionAttribute : Attribute
    {
        public JSFunctionAttribute(JSFunctionAttributeEnum value)
        {
            this.attributeValue = value;
        }

        internal readonly JSFunctionAttributeEnum attributeValue;
    }

    public abstract class ScriptObject
    {
        public VsaEngine engine;
    }

    public class GlobalScope : ScriptObject
    {
        internal readonly GlobalScope parent;

        public GlobalScope(GlobalScope parent, VsaEngine engine)
        {
            this.parent = parent;
            this.engine = engine;
        }
    }

    public sealed class JSLocalField
    {
        internal readonly string name;
        internal readonly Type type;
        internal readonly int slotNumber;

        public JSLocalField(string name, RuntimeTypeHandle handle, int slotNumber)
        {
            this.name = name;
            this.type = Type.GetTypeFromHandle(handle);
            this.slotNumber = slotNumber;
        }
    }

    // The frame of a method call: one slot per local, numbered as its JSLocalField says.
    public sealed class StackFrame : ScriptObject
    {
        public object[] localVars;
        internal readonly object thisObject;

        private StackFrame(object thisob, JSLocalField[] locals, VsaEngine engine)
        {
            this.thisObject = thisob;
            this.engine = engine;
            int n = 0;
            foreach (JSLocalField f in locals)
                n = Math.Max(n, f.slotNumber + 1);
            this.localVars = new object[n];
        }

        public static void PushStackFrameForMethod(object thisob, JSLocalField[] locals, VsaEngine engine)
        {
            engine.PushScriptObject(new StackFrame(thisob, locals, engine));
        }
    }

    public sealed class Package
    {
        public static void JScriptPackage(string rootName, VsaEngine engine)
        {
            engine.packages.Add(rootName);
        }
    }

    public class Eval
    {
        public static object JScriptEvaluate(object source, VsaEngine engine)
        {
            return JScriptEvaluate(source, null, engine);
        }

        // A string is run as script and its value given back; anything else is its own value.
        // A script that is not valid, or fails, throws.
        public static object JScriptEvaluate(object source, object unsafeOption, VsaEngine engine)
        {
            string code = source as string;
            if (code == null)
                return source;
            Jint.Native.JsValue value = engine.Interpreter.Evaluate(code);
            if (value.IsUndefined())
                return null;
            if (value.IsNull())
                return DBNull.Value;
            return value.ToObject();
        }
    }

    public sealed class Convert
    {
        // JScript's conversion to a string: numbers as script writes them (1234.5, 1e+21, NaN).
        public static string ToString(object value, bool explicitOK)
        {
            if (value == null)
                return explicitOK ? "undefined" : null;
            if (value is DBNull)
                return explicitOK ? "null" : null;
            if (value is string)
                return (string)value;
            if (value is bool)
                return (bool)value ? "true" : "false";
            if (value is double || value is float || value is int || value is long || value is short
                || value is byte || value is sbyte || value is uint || value is ulong || value is ushort
                || value is decimal)
                return Jint.Runtime.TypeConverter.ToString(System.Convert.ToDouble(value, CultureInfo.InvariantCulture));
            return System.Convert.ToString(value, CultureInfo.InvariantCulture);
        }
    }
}

namespace Microsoft.JScript.Vsa
{
    public class VsaEngine
    {
        private readonly Stack<ScriptObject> scopes = new Stack<ScriptObject>();
        internal readonly List<string> packages = new List<string>();
        private Jint.Engine interpreter;

        internal Jint.Engine Interpreter
        {
            get
            {
                if (interpreter == null)
                    interpreter = new Jint.Engine();
                return interpreter;
            }
        }

        public static VsaEngine CreateEngineWithType(RuntimeTypeHandle callingTypeHandle)
        {
            VsaEngine engine = new VsaEngine();
            engine.scopes.Push(new GlobalScope(null, engine));
            return engine;
        }

        public ScriptObject ScriptObjectStackTop()
        {
            return scopes.Peek();
        }

        internal void PushScriptObject(ScriptObject obj)
        {
            scopes.Push(obj);
        }

        public ScriptObject PopScriptObject()
        {
            return scopes.Pop();
        }
    }
}
