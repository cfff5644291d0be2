/*
 * Stand-in for the Windows API, for running on Linux under Mono: the two private-profile
 * functions of kernel32 that clsApplicationSetting declares, built as libkernel32.so.
 * Strings come in as UTF-16, as the W entry points take them; GLib's GKeyFile reads and
 * writes the file that lpFileName names.
 */
#include <glib.h>
#include <string.h>

typedef gunichar2 WCHAR;

static gchar *utf8(const WCHAR *s)
{
    return s ? g_utf16_to_utf8(s, -1, NULL, NULL, NULL) : NULL;
}

/* UTF-16 characters in the first len bytes of the UTF-8 text s, nulls included. */
static unsigned int units(const gchar *s, gsize len)
{
    unsigned int n = 0;
    for (gsize i = 0; i < len; i++)
        if (((guchar)s[i] & 0xC0) != 0x80)
            n += (guchar)s[i] >= 0xF0 ? 2 : 1;
    return n;
}

/*
 * The value of app/key, or the default ("" when NULL) when the file, section or key is
 * missing. With key NULL, the section's key names; with app NULL, the section names: each
 * ended by a null and the whole by a second null. Copies what fits in size and returns the
 * count of characters copied, not counting the final null.
 * buf is the one string that is not UTF-16: a VB Declare passes its ByVal String as
 * VBByRefStr, which Mono hands over as a UTF-8 buffer of one byte a space and reads back
 * whole, so the answer is written there in UTF-8 and counted in UTF-16 characters.
 */
unsigned int GetPrivateProfileStringW(const WCHAR *app, const WCHAR *key, const WCHAR *def,
                                      gchar *buf, unsigned int size, const WCHAR *file)
{
    gchar *path = utf8(file), *a = utf8(app), *k = utf8(key), *d = utf8(def);
    gboolean list = !a || !k;
    GKeyFile *kf = g_key_file_new();
    GString *out = g_string_new(NULL);
    gchar *value = NULL;
    gsize len = 0;

    if (g_key_file_load_from_file(kf, path, G_KEY_FILE_NONE, NULL)) {
        gchar **names = !a ? g_key_file_get_groups(kf, NULL)
                      : !k ? g_key_file_get_keys(kf, a, NULL, NULL) : NULL;
        for (gchar **p = names; p && *p; p++)
            g_string_append_len(out, *p, strlen(*p) + 1);
        g_strfreev(names);
        if (!list)
            value = g_key_file_get_value(kf, a, k, NULL);
    }
    if (!list)
        g_string_append(out, value ? value : d ? d : "");

    if (size >= (list ? 2u : 1u)) {
        len = MIN(out->len, size - (list ? 2 : 1));
        while (len > 0 && len < out->len && ((guchar)out->str[len] & 0xC0) == 0x80)
            len--;
        memcpy(buf, out->str, len);
        buf[len] = 0;
        if (list)
            buf[len + 1] = 0;
    }
    unsigned int n = units(out->str, len);
    g_string_free(out, TRUE);
    g_key_file_free(kf);
    g_free(value);
    g_free(path); g_free(a); g_free(k); g_free(d);
    return n;
}

/*
 * Sets app/key to value, creating the file and section as needed; value NULL deletes the key,
 * key NULL deletes the section. Returns nonzero on success.
 */
int WritePrivateProfileStringW(const WCHAR *app, const WCHAR *key, const WCHAR *value,
                               const WCHAR *file)
{
    gchar *path = utf8(file), *a = utf8(app), *k = utf8(key), *v = utf8(value);
    GKeyFile *kf = g_key_file_new();
    GError *err = NULL;
    int ok = 0;

    if (a && (g_key_file_load_from_file(kf, path, G_KEY_FILE_KEEP_COMMENTS, &err)
              || g_error_matches(err, G_FILE_ERROR, G_FILE_ERROR_NOENT))) {
        if (!k)
            g_key_file_remove_group(kf, a, NULL);
        else if (!v)
            g_key_file_remove_key(kf, a, k, NULL);
        else
            g_key_file_set_value(kf, a, k, v);
        ok = g_key_file_save_to_file(kf, path, NULL);
    }
    g_clear_error(&err);
    g_key_file_free(kf);
    g_free(path); g_free(a); g_free(k); g_free(v);
    return ok;
}
