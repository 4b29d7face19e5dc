// Stands in for the ServiceStack.DataAnnotations attributes (Alias, PrimaryKey, AutoIncrement) that the models carry.
using System;

namespace ServiceStack.DataAnnotations
{
    /// <summary>The table or column name of a class or property.</summary>
    [AttributeUsage(AttributeTargets.Class | AttributeTargets.Property | AttributeTargets.Field)]
    public class AliasAttribute : Attribute
    {
        public AliasAttribute(string name) { Name = name; }
        public string Name { get; set; }
    }

    [AttributeUsage(AttributeTargets.Property | AttributeTargets.Field)]
    public class PrimaryKeyAttribute : Attribute { }

    [AttributeUsage(AttributeTargets.Property | AttributeTargets.Field)]
    public class AutoIncrementAttribute : Attribute { }
}
