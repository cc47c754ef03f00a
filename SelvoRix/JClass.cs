using System;
using Microsoft.JScript;
namespace SelvoRix
{
    [System.SerializableAttribute()]
    public class JClass : Microsoft.JScript.INeedEngine
    {
        
        [NonSerializedAttribute()]
        private Microsoft.JScript.Vsa.VsaEngine engine;
        
        static JClass()
        {
        }
        
        private void this_constructor()
        {
        }
        
        [Microsoft.JScript.JSFunctionAttribute(Microsoft.JScript.JSFunctionAttributeEnum.HasStackFrame)]
        public virtual string Evaluate(string strExp)
        {
            string return_value = null;
            StackFrame.PushStackFrameForMethod(this, new Microsoft.JScript.JSLocalField[] {
                        new JSLocalField("strExp", typeof(string).TypeHandle, 0), 
                        new JSLocalField("return value", typeof(string).TypeHandle, 1)}
            , ((Microsoft.JScript.INeedEngine)(this)).GetEngine());
            try
            {
                object[] __localElements = ((StackFrame)((Microsoft.JScript.INeedEngine)(this)).GetEngine().ScriptObjectStackTop()).localVars;
                __localElements[0] = strExp;
                __localElements[1] = return_value;
                string exp = Microsoft.JScript.Convert.ToString(Eval.JScriptEvaluate(strExp, null, ((Microsoft.JScript.INeedEngine)(this)).GetEngine()), true);
                object[] __stackLocalElements = ((StackFrame)((Microsoft.JScript.INeedEngine)(this)).GetEngine().ScriptObjectStackTop()).localVars;
                strExp = Microsoft.JScript.Convert.ToString(__stackLocalElements[0], true);
                return_value = Microsoft.JScript.Convert.ToString(__stackLocalElements[1], true);
                return_value = exp;
                object[] __localElements0 = ((StackFrame)((Microsoft.JScript.INeedEngine)(this)).GetEngine().ScriptObjectStackTop()).localVars;
                __localElements0[0] = strExp;
                __localElements0[1] = return_value;
            }
            finally
            {
                ((Microsoft.JScript.INeedEngine)(this)).GetEngine().PopScriptObject();
            }
            return return_value;
        }
        
        public JClass()
        {
            this_constructor();
        }
        
        Microsoft.JScript.Vsa.VsaEngine Microsoft.JScript.INeedEngine.GetEngine()
        {
            if ((this.engine == null))
            {
                this.engine = Microsoft.JScript.Vsa.VsaEngine.CreateEngineWithType(typeof(JClass).TypeHandle);
            }
            return this.engine;
        }
        
        void Microsoft.JScript.INeedEngine.SetEngine(Microsoft.JScript.Vsa.VsaEngine engine)
        {
            this.engine = engine;
        }
    }
}
