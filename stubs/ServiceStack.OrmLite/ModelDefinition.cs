// Stands in for ServiceStack.OrmLite's ModelDefinition/FieldDefinition: the table and columns read from a class and its attributes.
using System;
using System.Collections.Generic;
using System.Linq;
using System.Linq.Expressions;
using System.Reflection;
using ServiceStack.DataAnnotations;

namespace ServiceStack.OrmLite
{
    public class FieldDefinition
    {
        public string Name { get; set; }
        public string FieldName { get; set; }
        public Type FieldType { get; set; }
        public PropertyInfo PropertyInfo { get; set; }
        public bool IsPrimaryKey { get; set; }
        public bool AutoIncrement { get; set; }
        public bool IsNullable { get; set; }
        /// <summary>
        /// IsUnique is never set by this stub, so it stays false, whereas OrmLite sets it from its
        /// unique-index attributes.
        /// </summary>
        public bool IsUnique { get; set; }
    }

    public class ModelDefinition
    {
        public string Name { get; set; }
        public string ModelName { get; set; }
        public List<FieldDefinition> FieldDefinitions { get; } = new List<FieldDefinition>();

        /// <summary>
        /// This gives null when there is neither a [PrimaryKey] property nor one named Id, whereas
        /// OrmLite then takes the first property as the key.
        /// </summary>
        public FieldDefinition PrimaryKey => FieldDefinitions.FirstOrDefault(f => f.IsPrimaryKey) ?? FieldDefinitions.FirstOrDefault(f => f.Name == "Id");

        public FieldDefinition GetFieldDefinition<T>(Expression<Func<T, object>> field)
        {
            return FieldFor(field.Body);
        }

        internal FieldDefinition FieldFor(Expression e)
        {
            while (e is UnaryExpression u && (u.NodeType == ExpressionType.Convert || u.NodeType == ExpressionType.ConvertChecked))
                e = u.Operand;
            var m = e as MemberExpression;
            if (m == null || !(m.Expression is ParameterExpression))
                throw new NotSupportedException("Not a field of " + Name + ": " + e);
            return FieldDefinitions.First(f => f.Name == m.Member.Name);
        }

        internal static ModelDefinition For(Type type)
        {
            var def = new ModelDefinition { Name = type.Name, ModelName = type.GetCustomAttribute<AliasAttribute>()?.Name ?? type.Name };
            foreach (var p in type.GetProperties(BindingFlags.Public | BindingFlags.Instance).Where(p => p.CanRead && p.CanWrite))
            {
                var underlying = Nullable.GetUnderlyingType(p.PropertyType);
                def.FieldDefinitions.Add(new FieldDefinition
                {
                    Name = p.Name,
                    FieldName = p.GetCustomAttribute<AliasAttribute>()?.Name ?? p.Name,
                    FieldType = p.PropertyType,
                    PropertyInfo = p,
                    IsPrimaryKey = p.IsDefined(typeof(PrimaryKeyAttribute)),
                    AutoIncrement = p.IsDefined(typeof(AutoIncrementAttribute)),
                    IsNullable = underlying != null || !p.PropertyType.IsValueType,
                });
            }
            return def;
        }
    }

    public static class ModelDefinition<T>
    {
        public static readonly ModelDefinition Definition = ModelDefinition.For(typeof(T));
    }
}
