# Stand-in for the XBee radio, not the device: reads the radio end of the serial line and prints
# each API frame that arrives: frame type, 64-bit destination, payload in hex, checksum good or bad.
import sys

line = open(sys.argv[1], 'rb', buffering=0)


def read(n):
    data = b''
    while len(data) < n:
        part = line.read(n - len(data))
        if not part:
            sys.exit(0)
        data += part
    return data


while True:
    if read(1) != b'\x7e':
        continue
    frame = read(int.from_bytes(read(2), 'big'))
    good = (sum(frame) + read(1)[0]) & 0xFF == 0xFF
    print('frame type %02X to %s %s payload: %s checksum %s' % (
        frame[0], frame[2:6].hex().upper(), frame[6:10].hex().upper(),
        frame[14:].hex(' ').upper() or '(none)', 'good' if good else 'bad'), flush=True)
