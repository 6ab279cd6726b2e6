/*
 * Each field's value is the exact name of one reader method in DefaultExtractor, one field per
 * method. A value must match its method name character for character, so renaming a
 * DefaultExtractor method without updating its string here breaks any lookup by that name.
 */
namespace Cyrinex.Expertis.Engine.DAL
{
    public static class ExtractorMethodNames
    {
        /// <summary>
        /// These names match DefaultExtractor's non-nullable readers one to one, including GetBytes
        /// for byte arrays.
        /// </summary>
        public static readonly string GetBooleanMethodName = "GetBoolean";
        public static readonly string GetByteMethodName = "GetByte";
        public static readonly string GetBytesMethodName = "GetBytes";
        public static readonly string GetDateTimeMethodName = "GetDateTime";
        public static readonly string GetDecimalMethodName = "GetDecimal";
        public static readonly string GetDoubleMethodName = "GetDouble";
        public static readonly string GetFloatMethodName = "GetFloat";
        public static readonly string GetGuidMethodName = "GetGuid";
        public static readonly string GetInt16MethodName = "GetInt16";
        public static readonly string GetInt32MethodName = "GetInt32";
        public static readonly string GetInt64MethodName = "GetInt64";
        public static readonly string GetStringMethodName = "GetString";
        /// <summary>
        /// The Nullable names mirror the list above, except for GetBytes, which has no nullable
        /// counterpart.
        /// </summary>
        public static readonly string GetNullableBooleanMethodName = "GetNullableBoolean";
        public static readonly string GetNullableByteMethodName = "GetNullableByte";
        public static readonly string GetNullableDateTimeMethodName = "GetNullableDateTime";
        public static readonly string GetNullableDecimalMethodName = "GetNullableDecimal";
        public static readonly string GetNullableDoubleMethodName = "GetNullableDouble";
        public static readonly string GetNullableFloatMethodName = "GetNullableFloat";
        public static readonly string GetNullableGuidMethodName = "GetNullableGuid";
        public static readonly string GetNullableInt16MethodName = "GetNullableInt16";
        public static readonly string GetNullableInt32MethodName = "GetNullableInt32";
        public static readonly string GetNullableInt64MethodName = "GetNullableInt64";
    }
}
