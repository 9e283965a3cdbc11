namespace System.Runtime.CompilerServices
{
    [AttributeUsage(AttributeTargets.Method)]
    sealed class ModuleInitializerAttribute : Attribute { }
}

namespace SellaLio.Tests
{
    static class TestStart
    {
        // Under Mono, once System.Web is loaded (the WCF clients load it), EF's first loading of its mapping asks
        // System.Web for the web application's path, and Mono's System.Web then takes the process's configuration
        // over (the test App.config's connection strings and settings are gone). Loading the mapping first avoids it.
        [System.Runtime.CompilerServices.ModuleInitializer]
        internal static void LoadMapping()
        {
            System.Reflection.Assembly.Load(typeof(SellaLio.Model.Entities.HealthEntities).Assembly.GetName());
            new System.Data.Entity.Core.EntityClient.EntityConnection("name=HealthEntities").GetMetadataWorkspace();
        }
    }
}
