/*
 * Checks that every function-call method of each ObjectContext subclass in the model assemblies
 * matches a function import in the model rebuilt from that context's embedded csdl, ssdl and msl
 * resources. The theory runs once per assembly and walks its contexts. LoadContainer turns the
 * context's connection-string metadata into the three item collections and returns the conceptual
 * container. Open turns each resource path into an XmlReader.
 */
using System;
using System.Collections.Generic;
using System.Configuration;
using System.Data.Entity.Core.Common;
using System.Data.Entity.Core.Mapping;
using System.Data.Entity.Core.Metadata.Edm;
using System.Data.Entity.Infrastructure.DependencyResolution;
using System.Data.Entity.SqlServer;
using System.Data.EntityClient;
using System.Data.Objects;
using System.Linq;
using System.Reflection;
using System.Xml;
using Xunit;

namespace Backend.Tests
{
    public class EntityModelTests
    {
        // Mono's EF4 loads no model, so each context's model, found through its configuration entry, is
        // read from the context's assembly with EF 6's metadata classes; every method of the context
        // must find its function import there, returning the method's result class.
        [Theory]
        [InlineData(typeof(Melsabex.Casper.EntityDataModel.CasperEntities))]
        [InlineData(typeof(Melsabex.Enterprise.ECM.EntityDataModel.ECMEntities))]
        [InlineData(typeof(Melsabex.SecurityManager.EntityDataModel.SecurityManagerEntities))]
        [InlineData(typeof(Melsabex.RALDERIA.EltaVik.EDI.EntityDataModel.EDIFVSCMS_dbo_Entities))]
        [InlineData(typeof(Melsabex.RALDERIA.EltaVik.EntityDataModel.RALDERIA_dbo_Entities))]
        public void EveryContextOfTheAssemblyFindsItsFunctionImportsInItsEmbeddedModel(Type anyContext)
        {
            // The type given only picks the assembly, so one InlineData covers every context in
            // it; the context named BaseContext is left out by name.
            var contexts = anyContext.Assembly.GetTypes().Where(t => t.IsSubclassOf(typeof(ObjectContext)) && t.Name != "BaseContext").ToList();
            foreach (var context in contexts)
            {
                // The context's class name is used both as the connection-string name and as the
                // entity container name inside LoadContainer.
                var container = LoadContainer(context.Name);
                // DeclaredOnly and the IsSpecialName filter keep only methods the context itself
                // declares, dropping property accessors and inherited ObjectContext members.
                foreach (var method in context.GetMethods(BindingFlags.Public | BindingFlags.Instance | BindingFlags.DeclaredOnly).Where(m => !m.IsSpecialName))
                {
                    // SingleOrDefault throws if two imports share a name, and gives null when
                    // there is none, which the next assert reports with the context and method
                    // names.
                    var import = container.FunctionImports.SingleOrDefault(f => f.Name == method.Name);
                    Assert.True(import != null, context.Name + " has no import " + method.Name);
                    // Only generic return types, such as ObjectResult<T>, have their element type
                    // T compared; a non-generic return gets only the existence check.
                    if (!method.ReturnType.IsGenericType) continue;
                    var result = method.ReturnType.GetGenericArguments()[0];
                    // The cast assumes the import returns a collection; its element type is what T
                    // is checked against.
                    var edmType = ((CollectionType)import.ReturnParameter.TypeUsage.EdmType).TypeUsage.EdmType;
                    var primitive = edmType as PrimitiveType;
                    // Nullable is stripped first, so a method returning ObjectResult<int?>
                    // compares int with the primitive's CLR type Int32.
                    if (primitive != null)
                        Assert.Equal(Nullable.GetUnderlyingType(result) ?? result, primitive.ClrEquivalentType);
                    else
                        Assert.Equal(result.Name, edmType.Name);
                    // Property names are compared sorted, so order does not matter but a missing
                    // or extra property fails.
                    var complex = edmType as ComplexType;
                    if (complex != null)
                        Assert.Equal(result.GetProperties().Select(p => p.Name).OrderBy(n => n), complex.Properties.Select(p => p.Name).OrderBy(n => n));
                }
            }
        }

        static EntityContainer LoadContainer(string name)
        {
            // Metadata holds the resource paths separated by '|'.
            var metadata = new EntityConnectionStringBuilder(ConfigurationManager.ConnectionStrings[name].ConnectionString).Metadata;
            // Each path is keyed by its extension with the dot, such as ".csdl", and opened as an
            // XmlReader; two paths with the same extension make ToDictionary throw.
            var files = metadata.Split('|').ToDictionary(p => p.Substring(p.LastIndexOf('.')), Open);
            IList<EdmSchemaError> errors;
            var edm = EdmItemCollection.Create(new[] { files[".csdl"] }, null, out errors);
            Assert.True(edm != null, name + ": " + string.Join("; ", errors.Select(e => e.Message)));
            // The store collection needs a provider, so the resolver hands out SqlProviderServices
            // for the "System.Data.SqlClient" invariant name.
            var resolver = new SingletonDependencyResolver<DbProviderServices>(SqlProviderServices.Instance, "System.Data.SqlClient");
            var store = StoreItemCollection.Create(new[] { files[".ssdl"] }, null, resolver, out errors);
            Assert.True(store != null, name + ": " + string.Join("; ", errors.Select(e => e.Message)));
            // Building the mapping checks the msl against both collections, and any errors go into
            // the assert message.
            var mapping = StorageMappingItemCollection.Create(edm, store, new[] { files[".msl"] }, null, out errors);
            Assert.True(mapping != null, name + ": " + string.Join("; ", errors.Select(e => e.Message)));
            return edm.GetEntityContainer(name);
        }

        // "res://<assembly>/<resource>"
        static XmlReader Open(string path)
        {
            var parts = path.Substring("res://".Length).Split('/');
            return XmlReader.Create(Assembly.Load(parts[0]).GetManifestResourceStream(parts[1]));
        }
    }
}
