using System;
using System.ComponentModel;
using System.Reflection;

namespace AllaNia.Core.Helpers
{
    public static class EnumHelper<T> where T : struct, Enum
    {
        /// <summary>
        /// The value's [Description] text, or its name when it has none.
        /// </summary>
        public static string GetDescription(T value)
        {
            var field = typeof(T).GetField(value.ToString());
            var attribute = field?.GetCustomAttribute<DescriptionAttribute>();
            return attribute?.Description ?? value.ToString();
        }
    }
}
