// Stand-in for the SIS unpacker that Easy Logo & WallPaper Extractor runs as
// "java -cp sis.jar sis.Main file.sis folder": it writes each file of a Symbian OS 6 to 8
// installation file to its target path without the drive, below the folder (the current one
// when it is empty): c:\system\x.mbm lands in system/x.mbm. A file with no target, such as a
// text shown during installation, is written under its source name.
package sis;

import java.io.ByteArrayOutputStream;
import java.io.File;
import java.io.IOException;
import java.nio.ByteBuffer;
import java.nio.ByteOrder;
import java.nio.charset.StandardCharsets;
import java.nio.file.Files;
import java.util.zip.DataFormatException;
import java.util.zip.Inflater;

public class Main {
    public static void main(String[] args) throws IOException, DataFormatException {
        if (args.length < 1) {
            System.err.println("usage: java -cp sis.jar sis.Main file.sis [folder]");
            System.exit(1);
        }
        ByteBuffer sis = ByteBuffer.wrap(Files.readAllBytes(new File(args[0]).toPath())).order(ByteOrder.LITTLE_ENDIAN);
        File base = new File(args.length > 1 && !args[1].isEmpty() ? args[1] : ".");
        boolean unicode = (sis.getShort(40) & 1) != 0;
        boolean compressed = (sis.getShort(40) & 8) == 0;
        int files = sis.getShort(20);
        int record = sis.getInt(56);
        for (int i = 0; i < files; i++) {
            if (sis.getInt(record) != 0) {
                System.err.println("skipped a record of type " + sis.getInt(record));
                break;
            }
            String source = text(sis, sis.getInt(record + 16), sis.getInt(record + 12), unicode);
            String target = text(sis, sis.getInt(record + 24), sis.getInt(record + 20), unicode);
            byte[] data = new byte[sis.getInt(record + 28)];
            sis.position(sis.getInt(record + 32));
            sis.get(data);
            if (compressed) data = inflate(data);
            String name = target.isEmpty() ? source.replace('\\', '/').replaceAll(".*/", "")
                    : target.replace('\\', '/').replaceFirst("^[A-Za-z!]:", "").replaceFirst("^/+", "");
            File out = new File(base, name);
            if (out.getParentFile() != null) out.getParentFile().mkdirs();
            Files.write(out.toPath(), data);
            System.out.println(name);
            record += 48;
        }
    }

    static String text(ByteBuffer sis, int at, int length, boolean unicode) {
        byte[] b = new byte[length];
        sis.position(at);
        sis.get(b);
        return new String(b, unicode ? StandardCharsets.UTF_16LE : StandardCharsets.ISO_8859_1);
    }

    static byte[] inflate(byte[] data) throws DataFormatException {
        Inflater inflater = new Inflater();
        inflater.setInput(data);
        ByteArrayOutputStream out = new ByteArrayOutputStream();
        byte[] buffer = new byte[65536];
        while (!inflater.finished()) {
            int n = inflater.inflate(buffer);
            if (n == 0 && (inflater.needsInput() || inflater.needsDictionary())) break;
            out.write(buffer, 0, n);
        }
        return out.toByteArray();
    }
}
