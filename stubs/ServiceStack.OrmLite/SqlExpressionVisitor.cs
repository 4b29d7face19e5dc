// Stands in for ServiceStack.OrmLite's SqlExpressionVisitor<T>: turns a lambda over the model into a WHERE clause whose
// values go as command parameters.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Linq;
using System.Linq.Expressions;

namespace ServiceStack.OrmLite
{
    public class SqlExpressionVisitor<T>
    {
        internal readonly ModelDefinition ModelDef = ModelDefinition<T>.Definition;
        internal readonly List<object> Params = new List<object>();
        internal string WhereSql { get; private set; }

        public SqlExpressionVisitor<T> Where(Expression<Func<T, bool>> predicate)
        {
            WhereSql = predicate == null ? null : Visit(predicate.Body);
            return this;
        }

        internal string WhereClause => string.IsNullOrEmpty(WhereSql) ? "" : " WHERE " + WhereSql;

        private static IOrmLiteDialectProvider Dialect => OrmLiteConfig.DialectProvider;

        private string Visit(Expression e)
        {
            switch (e.NodeType)
            {
                case ExpressionType.AndAlso: return Binary((BinaryExpression)e, "AND");
                case ExpressionType.OrElse: return Binary((BinaryExpression)e, "OR");
                case ExpressionType.Equal: return Compare((BinaryExpression)e, "=", "IS NULL");
                case ExpressionType.NotEqual: return Compare((BinaryExpression)e, "<>", "IS NOT NULL");
                case ExpressionType.LessThan: return Binary((BinaryExpression)e, "<");
                case ExpressionType.LessThanOrEqual: return Binary((BinaryExpression)e, "<=");
                case ExpressionType.GreaterThan: return Binary((BinaryExpression)e, ">");
                case ExpressionType.GreaterThanOrEqual: return Binary((BinaryExpression)e, ">=");
                case ExpressionType.Not: return "NOT (" + Visit(((UnaryExpression)e).Operand) + ")";
                case ExpressionType.Convert:
                case ExpressionType.ConvertChecked:
                    return Visit(((UnaryExpression)e).Operand);
                case ExpressionType.Call: return Call((MethodCallExpression)e);
            }
            if (IsField(e))
            {
                var sql = Column(e);
                // A bool field on its own is a condition.
                return e.Type == typeof(bool) || e.Type == typeof(bool?) ? sql + " = 1" : sql;
            }
            return Param(Evaluate(e));
        }

        private string Binary(BinaryExpression b, string op) => "(" + Visit(b.Left) + " " + op + " " + Visit(b.Right) + ")";

        private string Compare(BinaryExpression b, string op, string nullOp)
        {
            if (!IsField(b.Right) && IsField(b.Left) && Evaluate(b.Right) == null) return "(" + Column(b.Left) + " " + nullOp + ")";
            if (!IsField(b.Left) && IsField(b.Right) && Evaluate(b.Left) == null) return "(" + Column(b.Right) + " " + nullOp + ")";
            return "(" + Operand(b.Left) + " " + op + " " + Operand(b.Right) + ")";
        }

        // One side of a comparison: a column is named bare (no "= 1" for bools).
        private string Operand(Expression e) => IsField(e) ? Column(e) : Visit(e);

        private string Call(MethodCallExpression m)
        {
            // list.Contains(x.Field) and Enumerable.Contains(list, x.Field) become IN (...).
            if (m.Method.Name == "Contains")
            {
                var list = m.Object ?? m.Arguments[0];
                var item = m.Object == null ? m.Arguments[1] : m.Arguments[0];
                if (IsField(item) && !IsField(list) && typeof(IEnumerable).IsAssignableFrom(list.Type) && list.Type != typeof(string))
                {
                    var values = ((IEnumerable)Evaluate(list) ?? new object[0]).Cast<object>().ToList();
                    if (values.Count == 0) return "(1 = 0)";
                    return "(" + Column(item) + " IN (" + string.Join(", ", values.Select(Param)) + "))";
                }
            }
            // A method called on a field, such as x.Name.StartsWith("a"), throws in this stub,
            // whereas OrmLite turns StartsWith, EndsWith and Contains on strings into LIKE.
            if (IsField(m)) throw new NotSupportedException("Not supported in a filter: " + m);
            return Param(Evaluate(m));
        }

        private static Expression Strip(Expression e)
        {
            while (e is UnaryExpression u && (u.NodeType == ExpressionType.Convert || u.NodeType == ExpressionType.ConvertChecked))
                e = u.Operand;
            return e;
        }

        // True when the expression reads the lambda's parameter.
        private static bool IsField(Expression e)
        {
            e = Strip(e);
            if (e is MemberExpression m) return m.Expression is ParameterExpression || (m.Expression != null && IsField(m.Expression));
            if (e is MethodCallExpression c) return (c.Object != null && IsField(c.Object)) || c.Arguments.Any(IsField);
            return e is ParameterExpression;
        }

        private string Column(Expression e) => Dialect.GetQuotedName(ModelDef.FieldFor(e).FieldName);

        private static object Evaluate(Expression e)
        {
            if (e is ConstantExpression c) return c.Value;
            return Expression.Lambda(e).Compile().DynamicInvoke();
        }

        private string Param(object value)
        {
            Params.Add(value);
            return "@p" + (Params.Count - 1);
        }
    }
}
