/*
 * Bundles an NSOCRClass instance, the CfgObj integer and a Form1 reference into one object with
 * public, unguarded fields.
 */
using NSOCRLib;


namespace Sample
{
    public class ParamI
    {
        public NSOCRClass NsOCR;
        public int CfgObj;
        public Form1 Form;
    }
}
